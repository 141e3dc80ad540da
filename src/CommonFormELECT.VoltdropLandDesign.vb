' Sets up a two-tab layout for a voltage-drop form page. The Input tab holds labelled combo boxes
' and text boxes, and the Output tab holds result text boxes. Each tab stacks a title strip panel
' over a scrolling panel, with a vertical scroll bar beside it. The single method places and sizes
' every control, nests each one into its container, builds the menu and attaches it to the form.
' It then hands off to frm4Voltdropfill as its last step.
Option Strict Off
Option Explicit On
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports Microsoft


Partial Public Class CommonFormELECT
   Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

  
   ''' <summary>
   ''' Every control field used here must already be created, because setting a property on a field
   ''' that is Nothing throws a NullReferenceException.
   ''' </summary>
   Public Sub frm4VoltdropLAND_Design()
      Me.TabControl1.Controls.Add(Me.TabPage1)
      Me.TabControl1.Controls.Add(Me.TabPage2)
      ' Index 0 makes the Input tab the one shown first.
      TabControl1.SelectedIndex = 0
      Me.TabControl1.Size = New System.Drawing.Size(314, 187)
      Me.TabPage1.Controls.Add(Me.VScrollBar1)
      Me.TabPage1.Controls.Add(Me.Paneliput)
      Me.TabPage1.Controls.Add(Me.Panelscroll1)
      ' Both tab pages share the same origin and size, so the two tabs line up exactly when
      ' switching between them.
      Me.TabPage1.Location = New System.Drawing.Point(4, 4)
      Me.TabPage1.Size = New System.Drawing.Size(306, 161)
      TabPage1.Text = "Input"
      ' Input rows sit 24 px apart, at y 36, 60, 84, 108 and 132. Each value box starts at x 180
      ' and is 122 wide, so it ends at x 302, inside the 306 px panel.
      Me.txtValues1.Location = New System.Drawing.Point(180, 132)
      Me.txtValues1.Size = New System.Drawing.Size(122, 22)
      Me.txtValues1.Text = ""
      Me.txtValues0.Location = New System.Drawing.Point(180, 108)
      Me.txtValues0.Size = New System.Drawing.Size(122, 22)
      Me.txtValues0.Text = ""
      Me.cboval2.Location = New System.Drawing.Point(180, 84)
      Me.cboval2.Size = New System.Drawing.Size(122, 22)
      Me.cboval1.Location = New System.Drawing.Point(180, 60)
      Me.cboval1.Size = New System.Drawing.Size(122, 22)
      Me.cboval0.Location = New System.Drawing.Point(180, 36)
      Me.cboval0.Size = New System.Drawing.Size(122, 22)
      ' Label1 is a multiline text box used as the title. MaxLength 30 only limits what the user
      ' types, not text set from code.
      Me.Label1.BackColor = System.Drawing.Color.Gainsboro
      Me.Label1.Location = New System.Drawing.Point(0, 4)
      Me.Label1.MaxLength = 30
      Me.Label1.Multiline = True
      Me.Label1.ScrollBars = ScrollBars.Vertical
      Me.Label1.Size = New System.Drawing.Size(320, 30)
      Me.Label1.Text = ""
      Me.Label1.TextAlign = HorizontalAlignment.Center
      ' Each label sits at the same y as the value box in its row, and its 156 px width ends
      ' before the boxes begin at x 180.
      Me.lblValues5.Location = New System.Drawing.Point(2, 132)
      Me.lblValues5.Size = New System.Drawing.Size(156, 20)
      Me.lblValues5.Text = "Enter Load (amp) "
      Me.lblValues4.Location = New System.Drawing.Point(2, 108)
      Me.lblValues4.Size = New System.Drawing.Size(156, 20)
      Me.lblValues4.Text = "1-way circuit length (ft) "
      Me.lblValues3.Location = New System.Drawing.Point(2, 84)
      Me.lblValues3.Size = New System.Drawing.Size(156, 20)
      Me.lblValues3.Text = "Voltage and Phase"
      Me.lblValues2.Location = New System.Drawing.Point(2, 60)
      Me.lblValues2.Size = New System.Drawing.Size(156, 20)
      Me.lblValues2.Text = "Size"
      Me.lblValues1.Location = New System.Drawing.Point(2, 36)
      Me.lblValues1.Size = New System.Drawing.Size(156, 20)
      Me.lblValues1.Text = "Material "
      Me.TabPage2.Controls.Add(Me.VScrollBar2)
      Me.TabPage2.Controls.Add(Me.Paneloput)
      Me.TabPage2.Controls.Add(Me.Panelscroll2)
      Me.TabPage2.Location = New System.Drawing.Point(4, 4)
      Me.TabPage2.Size = New System.Drawing.Size(306, 161)
      TabPage2.Text = "Output"
      ' Output rows sit 26 px apart, at y 38, 64, 90 and 116. This leaves room below the 30 px
      ' title strip, whose text box ends at y 34.
      Me.txtValOP3.Location = New System.Drawing.Point(180, 116)
      Me.txtValOP3.Size = New System.Drawing.Size(122, 22)
      Me.txtValOP3.Text = ""
    
      Me.txtValOP2.Location = New System.Drawing.Point(180, 90)
      Me.txtValOP2.Size = New System.Drawing.Size(122, 22)
      Me.txtValOP2.Text = ""
     
      Me.txtValOP1.Location = New System.Drawing.Point(180, 64)
      Me.txtValOP1.Size = New System.Drawing.Size(122, 22)
      Me.txtValOP1.Text = ""
      Me.txtValOP0.Location = New System.Drawing.Point(180, 38)
      Me.txtValOP0.Size = New System.Drawing.Size(122, 22)
      Me.txtValOP0.Text = ""
     
      ' Output labels are 162 px wide, slightly wider than the input labels, and still end before
      ' x 180.
      Me.lblValO4.Location = New System.Drawing.Point(2, 116)
      Me.lblValO4.Size = New System.Drawing.Size(162, 20)
      Me.lblValO4.Text = "Voltage drop (%) "
      Me.lblValO3.Location = New System.Drawing.Point(2, 90)
      Me.lblValO3.Size = New System.Drawing.Size(162, 20)
      Me.lblValO3.Text = "cma of conductor"
      Me.lblValO2.Location = New System.Drawing.Point(2, 64)
      Me.lblValO2.Size = New System.Drawing.Size(162, 20)
      Me.lblValO2.Text = "Circuit  load end Voltage "
      Me.lblValO1.Location = New System.Drawing.Point(2, 38)
      Me.lblValO1.Size = New System.Drawing.Size(162, 20)
      Me.lblValO1.Text = "Voltage drop (volt)"
      ' lblTitle is set up the same way as Label1 and plays the title role on the Output tab.
      Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
      Me.lblTitle.Location = New System.Drawing.Point(0, 4)
      Me.lblTitle.MaxLength = 30
      Me.lblTitle.Multiline = True
      Me.lblTitle.ScrollBars = ScrollBars.Vertical
      Me.lblTitle.Size = New System.Drawing.Size(320, 30)
      Me.lblTitle.Text = ""
      Me.lblTitle.TextAlign = HorizontalAlignment.Center
      ' The menu items are built here, before MainMenu1 is given to the form further down.
      Add_menu_items()
      ' The order of these Add calls sets each control's place in the panel's child collection,
      ' and so its z-order.
      Me.Panelscroll1.Controls.Add(Me.lblValues2)
      Me.Panelscroll1.Controls.Add(Me.txtValues1)
      Me.Panelscroll1.Controls.Add(Me.lblValues1)
      Me.Panelscroll1.Controls.Add(Me.txtValues0)
      Me.Panelscroll1.Controls.Add(Me.cboval2)
      Me.Panelscroll1.Controls.Add(Me.cboval1)
      Me.Panelscroll1.Controls.Add(Me.cboval0)
      Me.Panelscroll1.Controls.Add(Me.lblValues5)
      Me.Panelscroll1.Controls.Add(Me.lblValues4)
      Me.Panelscroll1.Controls.Add(Me.lblValues3)
      Me.Panelscroll1.Size = New System.Drawing.Size(306, 160)
      Me.Paneliput.Controls.Add(Me.Label1)
      ' A y of -4 with a height of 34 makes the strip span page y -4 to 30. Label1, at y 4 inside
      ' it, therefore shows from page y 0 to 30, just above the scroll bar that starts at y 29.
      Me.Paneliput.Location = New System.Drawing.Point(0, - 4)
      Me.Paneliput.Size = New System.Drawing.Size(320, 34)
      ' The bar runs from y 29 to 165 at x 307. Its Maximum of 91 sets the upper end of its value
      ' range.
      Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
      Me.VScrollBar1.Maximum = 91
      Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)
      Me.Panelscroll2.Controls.Add(Me.txtValOP3)
      Me.Panelscroll2.Controls.Add(Me.txtValOP2)
      Me.Panelscroll2.Controls.Add(Me.txtValOP1)
      Me.Panelscroll2.Controls.Add(Me.txtValOP0)
      Me.Panelscroll2.Controls.Add(Me.lblValO4)
      Me.Panelscroll2.Controls.Add(Me.lblValO3)
      Me.Panelscroll2.Controls.Add(Me.lblValO2)
      Me.Panelscroll2.Controls.Add(Me.lblValO1)
      ' The save panel is added to the output scroll panel above the result rows and starts
      ' hidden, so it covers them only when made visible.
      Me.Panelscroll2.Controls.Add(Me.Panelsave)
      Me.Panelscroll2.Size = New System.Drawing.Size(306, 160)
      Me.Panelsave.BackColor = System.Drawing.Color.White
      Me.Panelsave.Controls.Add(Me.Panel18)
      Me.Panelsave.Controls.Add(Me.Label2)
      Me.Panelsave.Controls.Add(Me.TextBox3)
      Me.Panelsave.Controls.Add(Me.Buttonsave)
      Me.Panelsave.Controls.Add(Me.Buttoncancel)
      ' At x 24 with a width of 260, the panel leaves 24 px on the left and 22 px on the right of
      ' the 306 px scroll panel.
      Me.Panelsave.Location = New System.Drawing.Point(24, 36)
      Me.Panelsave.Size = New System.Drawing.Size(260, 110)
      Me.Panelsave.Visible = False
      ' A black panel 1 px wide and 102 px tall draws a thin vertical line down the left edge of
      ' the save box.
      Me.Panel18.BackColor = System.Drawing.Color.Black
      Me.Panel18.Location = New System.Drawing.Point(0, 2)
      Me.Panel18.Size = New System.Drawing.Size(1, 102)
      Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, FontStyle.Regular)
      Label2.ForeColor = System.Drawing.Color.Black
      Me.Label2.Location = New System.Drawing.Point(6, 6)
      Label2.Size = New System.Drawing.Size(250, 22)
      Label2.Text = "File Name :"
      Me.TextBox3.Location = New System.Drawing.Point(4, 36)
      Me.TextBox3.Size = New System.Drawing.Size(252, 22)
      Me.TextBox3.Text = ""
      Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, FontStyle.Bold)
      ' The Save button spans x 22 to 92 and the Cancel button spans x 154 to 224, both on the
      ' same row at y 78.
      Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
      Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
      Me.Buttonsave.Text = "Save"
      Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, FontStyle.Bold)
      Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
      Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
      Me.Buttoncancel.Text = "Cancel"
      Me.Paneloput.Controls.Add(Me.lblTitle)
      Me.Paneloput.Location = New System.Drawing.Point(0, - 4)
      Me.Paneloput.Size = New System.Drawing.Size(320, 34)
      Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
      Me.VScrollBar2.Maximum = 91
      Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)
      ' The client area is sized only after all the children are placed.
      Me.ClientSize = New System.Drawing.Size(314, 166)
      Me.Controls.Add(Me.TabControl1)
      Me.Menu = Me.MainMenu1
      Me.MinimizeBox = False
      ' frm4Voltdropfill runs last, once every control is positioned, parented and the menu is
      ' attached.
      frm4Voltdropfill()
   End Sub


#End Region
End Class

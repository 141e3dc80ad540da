' Lays out a two-tab form: an Input page and an Output page. The Input page has a header text
' field and four labelled entry rows for copper ounce, dielectric constant, trace width and
' substrate height. The Output page mirrors that layout with four result rows and a hidden
' file-name panel with Save and Cancel buttons. The single method only sets nesting, position,
' size and text on fields of the class, so every control it names must already be created before
' it runs.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region
    
    ''' <summary>
    ''' Each Me.X used here is dereferenced without a check, so calling this before those controls
    ''' exist raises a NullReferenceException on the first Nothing field.
    ''' </summary>
    Sub frm4BoardEtchLAND_DesignLR()
        ' 
        ' TabControl1
        ' 
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' TabPage1 was added first, so index 0 makes the form open on the Input page.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)
        ' 
        ' TabPage1
        ' 
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        ' Paneliput sits at y = -4 and Label1 at y = 4 inside it, so the header's visible top
        ' lines up with the page top at 0. The panel's 34 px height ends at page y = 30, and the
        ' scroll bar below starts just above that, at y = 29.
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(306, 161)
        Me.TabPage1.Text = "Input"
        ' 
        ' VScrollBar1
        ' 
        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        ' Panelscroll1 is 204 px tall on a 161 px tab page, so its lower part lies outside the
        ' page's visible area.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)
        ' 
        ' Paneliput
        ' 
        Me.Paneliput.Controls.Add(Me.Label1)
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(320, 34)
        ' 
        ' Label1
        ' 
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        ' Label1 is configured with text-box properties: multiline, a vertical scroll bar, at most
        ' 30 characters, centred, and starting empty.
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(320, 30)
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' 
        ' Panelscroll1
        ' 
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Size = New System.Drawing.Size(308, 204)
        ' 
        ' lblValues4
        ' 
        Me.lblValues4.Location = New System.Drawing.Point(2, 120)
        Me.lblValues4.Size = New System.Drawing.Size(158, 22)
        Me.lblValues4.Text = "Substrate Height (mil)"
        ' 
        ' txtValues2
        ' 
        Me.txtValues2.Location = New System.Drawing.Point(182, 120)
        Me.txtValues2.Size = New System.Drawing.Size(122, 22)
        ' 
        ' lblValues2
        ' 
        Me.lblValues2.Location = New System.Drawing.Point(2, 64)
        Me.lblValues2.Size = New System.Drawing.Size(158, 22)
        Me.lblValues2.Text = "Dielectric Constant "
        ' 
        ' lblValues1
        ' 
        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(158, 22)
        Me.lblValues1.Text = "Copper Ounce"
        ' 
        ' lblValues3
        ' 
        Me.lblValues3.Location = New System.Drawing.Point(2, 92)
        Me.lblValues3.Size = New System.Drawing.Size(158, 22)
        Me.lblValues3.Text = "Trace Run Width (mil)"
        ' 
        ' cboval0
        ' 
        Me.cboval0.Location = New System.Drawing.Point(182, 36)
        Me.cboval0.Size = New System.Drawing.Size(122, 22)
        ' 
        ' txtValues1
        ' 
        Me.txtValues1.Location = New System.Drawing.Point(182, 92)
        Me.txtValues1.Size = New System.Drawing.Size(122, 22)
        ' 
        ' txtValues0
        ' 
        Me.txtValues0.Location = New System.Drawing.Point(182, 64)
        Me.txtValues0.Size = New System.Drawing.Size(122, 22)
        ' 
        ' TabPage2
        ' 
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(306, 161)
        Me.TabPage2.Text = "Output"
        ' 
        ' VScrollBar2
        ' 
        Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)
        ' 
        ' Paneloput
        ' 
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(320, 34)
        ' 
        ' lblTitle
        ' 
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(320, 30)
        Me.lblTitle.Text = ""
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' 
        ' Panelscroll2
        ' 
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO4)
        Me.Panelscroll2.Controls.Add(Me.txtValOP3)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        ' The output panel is 186 px tall, 18 px shorter than the input panel.
        Me.Panelscroll2.Size = New System.Drawing.Size(308, 186)
        ' 
        ' Panelsave
        ' 
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        ' The panel starts hidden. Nothing in this method shows it, so another part of the class
        ' must set Visible to True for the file-name prompt to appear.
        Me.Panelsave.Visible = False
        ' 
        ' Panel18
        ' 
        Me.Panel18.BackColor = System.Drawing.Color.Black
        ' A 1 px wide, 102 px tall black strip at x = 0 draws a line down the panel's left edge.
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        ' 
        ' Label2
        ' 
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Size = New System.Drawing.Size(250, 22)
        Me.Label2.Text = "File Name :"
        ' 
        ' TextBox3
        ' 
        Me.TextBox3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox3.Text = ""
        ' 
        ' Buttonsave
        ' 
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        ' Both buttons sit at y 78–98, inside the panel's 110 px height. They span x 22–92 and x
        ' 154–224.
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        ' 
        ' Buttoncancel
        ' 
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"
        ' 
        ' txtValOP0
        ' 
        Me.txtValOP0.Location = New System.Drawing.Point(182, 36)
        Me.txtValOP0.Size = New System.Drawing.Size(122, 22)
        ' 
        ' lblValO4
        ' 
        Me.lblValO4.Location = New System.Drawing.Point(2, 120)
        Me.lblValO4.Size = New System.Drawing.Size(178, 22)
        Me.lblValO4.Text = "Impedance (ohm)"
        ' 
        ' txtValOP3
        ' 
        Me.txtValOP3.Location = New System.Drawing.Point(182, 120)
        Me.txtValOP3.Size = New System.Drawing.Size(122, 22)
        ' 
        ' lblValO3
        ' 
        Me.lblValO3.Location = New System.Drawing.Point(2, 92)
        Me.lblValO3.Size = New System.Drawing.Size(178, 22)
        Me.lblValO3.Text = "Effective Substrate Height (mil)"
        ' 
        ' lblValO2
        ' 
        Me.lblValO2.Location = New System.Drawing.Point(2, 64)
        Me.lblValO2.Size = New System.Drawing.Size(178, 22)
        Me.lblValO2.Text = "Effective Trace Run Width (mil)"
        ' 
        ' lblValO1
        ' 
        Me.lblValO1.Location = New System.Drawing.Point(2, 36)
        Me.lblValO1.Size = New System.Drawing.Size(178, 22)
        Me.lblValO1.Text = "Effective Dielectric Constant"
        ' 
        ' txtValOP2
        ' 
        Me.txtValOP2.Location = New System.Drawing.Point(182, 92)
        Me.txtValOP2.Size = New System.Drawing.Size(122, 22)
        ' 
        ' txtValOP1
        ' 
        Me.txtValOP1.Location = New System.Drawing.Point(182, 64)
        Me.txtValOP1.Size = New System.Drawing.Size(122, 22)
        ' 
        ' CommonFormELECT
        ' 
        Me.ClientSize = New System.Drawing.Size(314, 166)
        Me.Controls.Add(Me.TabControl1)
        ' Attaching MainMenu1 requires that field to be created as well before this method runs.
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
    End Sub
    
End Class

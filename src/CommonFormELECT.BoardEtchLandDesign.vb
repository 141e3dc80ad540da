' Lays out a two-tab calculator form for board etch data: an Input tab of four labelled entry
' fields and an Output tab of four labelled result fields, each tab under a header strip and
' beside a vertical scroll bar. Each control is filled into its container and given a position,
' size and text, and then the tab control is put on the form. The Output tab also holds a hidden
' file-name panel with Save and Cancel buttons. After the layout, Add_menu_items runs, MainMenu1
' is attached as the form's menu, and frm4BoardEtchfill is called last, once every control exists
' and is placed.
Option Strict Off
Option Explicit On
Partial Public Class CommonFormELECT
	Inherits System.Windows.Forms.Form
    Public Sub frm4BoardEtchLAND_Design()
        'TabControl1
        TabControl1.Controls.Add(Me.TabPage1)
        TabControl1.Controls.Add(Me.TabPage2)
        ' Index 0 is TabPage1, so the form opens on the Input tab.
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(314, 187)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        ' Paneliput is the header strip, placed at y = -4 with Label1 at y = 4 inside it, so the
        ' text box sits flush with the page top (4 - 4 = 0) and ends at page y 30, above the first
        ' data row at 36.
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(306, 161)
        Me.TabPage1.Text = "Input"
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        ' Both scroll bars use the same range, 0 to 91.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)
        '
        'Paneliput
        '
        Me.Paneliput.Controls.Add(Me.Label1)
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(320, 34)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(320, 30)
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panelscroll1
        '
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        ' No location is set here, and at 204 pixels this panel is taller than the 161-pixel page
        ' that holds it.
        Me.Panelscroll1.Size = New System.Drawing.Size(308, 204)
        '
        'lblValues4
        '
        Me.lblValues4.Location = New System.Drawing.Point(2, 120)
        Me.lblValues4.Size = New System.Drawing.Size(158, 22)
        Me.lblValues4.Text = "Substrate Height (mil)"
        '
        'txtValues2
        '
        Me.txtValues2.Location = New System.Drawing.Point(182, 120)
        Me.txtValues2.Size = New System.Drawing.Size(122, 22)
        Me.txtValues2.Text = ""
        '
        'lblValues2
        '
        Me.lblValues2.Location = New System.Drawing.Point(2, 64)
        Me.lblValues2.Size = New System.Drawing.Size(158, 22)
        Me.lblValues2.Text = "Dielectric Constant "
        '
        'lblValues1
        '
        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(158, 22)
        Me.lblValues1.Text = "Copper Ounce"
        '
        'lblValues3
        '
        Me.lblValues3.Location = New System.Drawing.Point(2, 92)
        Me.lblValues3.Size = New System.Drawing.Size(158, 22)
        Me.lblValues3.Text = "Trace Run Width (mil)"
        '
        'cboval0
        '
        Me.cboval0.Location = New System.Drawing.Point(182, 36)
        Me.cboval0.Size = New System.Drawing.Size(122, 22)
        '
        'txtValues1
        '
        Me.txtValues1.Location = New System.Drawing.Point(182, 92)
        Me.txtValues1.Size = New System.Drawing.Size(122, 22)
        Me.txtValues1.Text = ""
        '
        'txtValues0
        '
        Me.txtValues0.Location = New System.Drawing.Point(182, 64)
        Me.txtValues0.Size = New System.Drawing.Size(122, 22)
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
        'VScrollBar2
        '
        Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)
        '
        'Paneloput
        '
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(320, 34)
        '
        'lblTitle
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
        'Panelscroll2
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
        Me.Panelscroll2.Size = New System.Drawing.Size(308, 186)
        '
        'Panelsave
        '
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        Me.Panelsave.Visible = False
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Black
        ' A 1-pixel-wide black strip, 102 high, drawn along the save panel's left edge.
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Size = New System.Drawing.Size(250, 22)
        Me.Label2.Text = "File Name :"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox3.Text = ""
        '
        'Buttonsave
        '
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' Save spans x 22 to 92 and Cancel spans 154 to 224, both at y 78, near the bottom of the
        ' 110-high panel.
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        '
        'Buttoncancel
        '
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"
        '
        'txtValOP0
        '
        Me.txtValOP0.Location = New System.Drawing.Point(182, 36)
        Me.txtValOP0.Size = New System.Drawing.Size(122, 22)
        Me.txtValOP0.Text = ""
        '
        'lblValO4
        '
        Me.lblValO4.Location = New System.Drawing.Point(2, 120)
        ' Output labels are 178 wide rather than 158 to fit the longer "Effective ..." captions.
        ' They end at x 180, just left of the fields at 182.
        Me.lblValO4.Size = New System.Drawing.Size(178, 22)
        Me.lblValO4.Text = "Impedance (ohm)"
        '
        'txtValOP3
        '
        Me.txtValOP3.Location = New System.Drawing.Point(182, 120)
        Me.txtValOP3.Size = New System.Drawing.Size(122, 22)
        Me.txtValOP3.Text = ""
        '
        'lblValO3
        '
        Me.lblValO3.Location = New System.Drawing.Point(2, 92)
        Me.lblValO3.Size = New System.Drawing.Size(178, 22)
        Me.lblValO3.Text = "Effective Substrate Height (mil)"
        '
        'lblValO2
        '
        Me.lblValO2.Location = New System.Drawing.Point(2, 64)
        Me.lblValO2.Size = New System.Drawing.Size(178, 22)
        Me.lblValO2.Text = "Effective Trace Run Width (mil)"
        '
        'lblValO1
        '
        Me.lblValO1.Location = New System.Drawing.Point(2, 36)
        Me.lblValO1.Size = New System.Drawing.Size(178, 22)
        Me.lblValO1.Text = "Effective Dielectric Constant"
        '
        'txtValOP2
        '
        Me.txtValOP2.Location = New System.Drawing.Point(182, 92)
        Me.txtValOP2.Size = New System.Drawing.Size(122, 22)
        Me.txtValOP2.Text = ""
        '
        'txtValOP1
        '
        Me.txtValOP1.Location = New System.Drawing.Point(182, 64)
        Me.txtValOP1.Size = New System.Drawing.Size(122, 22)
        Me.txtValOP1.Text = ""

        ' Menu items are added before MainMenu1 is assigned to the form below.
        Add_menu_items()

        'Common Form Properties
        Me.ClientSize = New System.Drawing.Size(314, 166)
        Me.Controls.Add(Me.TabControl1)
        Menu = MainMenu1
        MinimizeBox = False
        ' Called last, after every control is created, placed and added to the form.
        frm4BoardEtchfill()

    End Sub

End Class

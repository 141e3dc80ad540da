' Builds a two-tab input/output screen on the form, with each tab holding a gray header text box
' above a panel of label and value rows. frm4WireTension2_initialization only creates new control
' objects and assigns them to the form's fields. frm4BoardEtch_Design then sizes, positions and
' nests those controls, so it must run after the fields hold instances. The Output tab also holds
' a hidden file-name panel with Save and Cancel buttons. Once the layout is built, the design
' method attaches the tab control to the form, sets the form's menu and calls frm4BoardEtchfill.
Imports System.Drawing.Drawing2D
Imports System.IO 'Input Output operations imports
Partial Public Class CommonFormELECT
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces each listed field with a fresh control and sets no properties, so calling it again
    ''' discards any layout already applied to those fields. frm4BoardEtch_Design also uses fields
    ''' this method does not assign, including txtValOP3, lblValO4, Panelsave and its children, so
    ''' those must hold instances before the design method runs.
    ''' </summary>
    Public Sub frm4WireTension2_initialization()

		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
		Me.Paneliput = New System.Windows.Forms.Panel
		' Label1 is a TextBox despite its name, and the design method styles it as the Input tab's
		' header line.
		Me.Label1 = New System.Windows.Forms.TextBox
		Me.Panelscroll1 = New System.Windows.Forms.Panel
		Me.cboval0 = New System.Windows.Forms.ComboBox
		Me.txtValues3 = New System.Windows.Forms.TextBox
		Me.txtValues2 = New System.Windows.Forms.TextBox
		Me.txtValues1 = New System.Windows.Forms.TextBox
		Me.txtValues0 = New System.Windows.Forms.TextBox
		Me.lblValues5 = New System.Windows.Forms.Label
		Me.lblValues4 = New System.Windows.Forms.Label
		Me.lblValues3 = New System.Windows.Forms.Label
		Me.lblValues2 = New System.Windows.Forms.Label
		Me.lblValues1 = New System.Windows.Forms.Label
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
		Me.Paneloput = New System.Windows.Forms.Panel
		Me.lblTitle = New System.Windows.Forms.TextBox
		Me.Panelscroll2 = New System.Windows.Forms.Panel
		Me.txtValOP2 = New System.Windows.Forms.TextBox
		Me.txtValOP1 = New System.Windows.Forms.TextBox
		Me.txtValOP0 = New System.Windows.Forms.TextBox
		Me.lblValO3 = New System.Windows.Forms.Label
		Me.lblValO2 = New System.Windows.Forms.Label
		Me.lblValO1 = New System.Windows.Forms.Label
		
	End Sub

    ''' <summary>
    ''' Lays out both tabs in a fixed pixel grid, wires the controls into their parent containers,
    ''' and ends by attaching the tab control and menu to the form.
    ''' </summary>
    Public Sub frm4BoardEtch_Design()
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        ' Shows the Input tab first whenever the layout is rebuilt.
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(240, 268)

        '
        'TabPage1
        '
        TabPage1.Controls.Add(VScrollBar1)
        ' WinForms draws controls added earlier in front, so the header panel sits over the top
        ' strip of Panelscroll1, and the scroll bar sits over both.
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "Input"

        '
        'VScrollBar1
        '
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        ' The scroll bar's Minimum is left at its default, and nothing in this layout links the
        ' bar's value to the panel.
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 217)
        '
        'Paneliput
        '
        Paneliput.Controls.Add(Label1)
        ' At y -4 with Label1 at y 4 inside it, the header's top lands at y 0 on the tab and its
        ' bottom at y 30, so the row grid that starts at y 36 clears it.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        ' The header accepts at most 30 characters, even though it is multiline with a vertical
        ' scroll bar.
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""
        Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panelscroll1
        '
        Panelscroll1.Controls.Add(txtValues2)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        ' No Location is set, so the panel sits at the tab's origin behind the header. Its rows
        ' therefore begin at y 36.
        Panelscroll1.Size = New System.Drawing.Size(228, 238)
        '
        'txtValues2
        '
        txtValues2.Location = New System.Drawing.Point(130, 132)
        txtValues2.Size = New System.Drawing.Size(96, 22)
        txtValues2.Text = ""
        '
        'txtValues1
        '
        txtValues1.Location = New System.Drawing.Point(130, 100)
        txtValues1.Size = New System.Drawing.Size(96, 22)
        txtValues1.Text = ""
        '
        'txtValues0
        '
        txtValues0.Location = New System.Drawing.Point(130, 68)
        txtValues0.Size = New System.Drawing.Size(96, 22)
        txtValues0.Text = ""
        '
        'cboVal0
        '
        cboval0.Location = New System.Drawing.Point(130, 36)
        cboval0.Size = New System.Drawing.Size(96, 22)

        'lblValues4
        '
        lblValues4.Location = New System.Drawing.Point(2, 132)
        lblValues4.Size = New System.Drawing.Size(126, 22)

        'lblValues3
        '
        lblValues3.Location = New System.Drawing.Point(2, 100)
        lblValues3.Size = New System.Drawing.Size(126, 22)

        'lblValues2
        '
        lblValues2.Location = New System.Drawing.Point(2, 68)
        lblValues2.Size = New System.Drawing.Size(126, 22)

        'lblValues1
        '
        lblValues1.Location = New System.Drawing.Point(2, 36)
        lblValues1.Size = New System.Drawing.Size(126, 22)
        ' Only the first input label gets its caption in this method.
        lblValues1.Text = "Copper Ounce"

        '
        'TabPage2
        '
        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(232, 242)
        TabPage2.Text = "Output"

        '
        'VScrollBar2
        '
        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 217)
        '
        'Paneloput
        '
        Paneloput.Controls.Add(lblTitle)
        ' Mirrors the Input header: the panel is shifted up 4 pixels so lblTitle's top lands at y
        ' 0 on the tab.
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(240, 34)
        '
        'lblTitle
        '
        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""
        lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panelscroll2
        '
        Panelscroll2.Controls.Add(lblValO3)
        Panelscroll2.Controls.Add(lblValO2)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(txtValOP3)
        Panelscroll2.Controls.Add(txtValOP2)
        Panelscroll2.Controls.Add(txtValOP1)
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO4)
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(228, 238)
        '
        'lblvalOs3
        '
        lblValO3.Location = New System.Drawing.Point(0, 114)
        lblValO3.Size = New System.Drawing.Size(126, 30)

        'lblvalOs2
        '
        lblValO2.Location = New System.Drawing.Point(0, 76)
        lblValO2.Size = New System.Drawing.Size(126, 30)

        'lblvalOs1
        '
        lblValO1.Location = New System.Drawing.Point(0, 38)
        lblValO1.Size = New System.Drawing.Size(126, 30)

        ' Output value boxes start at x 126, flush with the 126-pixel labels, and end at 226.
        txtValOP3.Location = New System.Drawing.Point(126, 152)
        txtValOP3.Size = New System.Drawing.Size(100, 22)
        txtValOP3.Text = ""

        txtValOP2.Location = New System.Drawing.Point(126, 114)
        txtValOP2.Size = New System.Drawing.Size(100, 22)
        txtValOP2.Text = ""

        txtValOP1.Location = New System.Drawing.Point(126, 76)
        txtValOP1.Size = New System.Drawing.Size(100, 22)
        txtValOP1.Text = ""

        txtValOP0.Location = New System.Drawing.Point(126, 38)
        txtValOP0.Size = New System.Drawing.Size(100, 22)
        txtValOP0.Text = ""

        'lblvalOs4
        '
        lblValO4.Location = New System.Drawing.Point(0, 152)
        lblValO4.Size = New System.Drawing.Size(126, 30)
        '
        'PanelSave
        '
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel6)
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(9, 80)
        Panelsave.Size = New System.Drawing.Size(216, 122)
        Panelsave.Visible = False
        '
        'Panel6
        '
        Panel6.BackColor = System.Drawing.Color.Black
        Panel6.Location = New System.Drawing.Point(258, 0)
        Panel6.Size = New System.Drawing.Size(2, 112)
        '
        'Panel18
        '
        Panel18.BackColor = System.Drawing.Color.Black
        ' A 1-pixel black strip at the dialog's left edge, 102 tall.
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(8, 6)
        Label2.Size = New System.Drawing.Size(200, 22)
        Label2.Text = "File Name :"
        '
        'TextBox3
        '
        TextBox3.Location = New System.Drawing.Point(8, 36)
        TextBox3.Size = New System.Drawing.Size(200, 22)
        TextBox3.Text = ""
        '
        'Buttonsave
        '
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' The buttons are 70 wide at x 32 and x 112, leaving a 10-pixel gap between them.
        Buttonsave.Location = New System.Drawing.Point(32, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        '
        'Buttoncancel
        '
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        ' The tab control is added to the form only after both tabs are fully built, and the menu
        ' items are set up before MainMenu1 is assigned as the form's menu.
        Add_menu_items()
        Controls.Add(TabControl1)
        Menu = MainMenu1
        MinimizeBox = False
        ' The fill routine runs last, after every control it might touch is positioned and
        ' parented.
        frm4BoardEtchfill()
    End Sub

End Class

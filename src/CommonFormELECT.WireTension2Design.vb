' Lays out a two-tab form in code: an input tab with a header box, five label and value rows and a
' scroll bar, and an output tab with a header box, three label and value rows and a hidden
' file-name panel with Save and Cancel buttons. Child controls are set up and added to their
' panels, the panels to their tab pages, and the pages to TabControl1. Menu items are added
' through Add_menu_items, and MainMenu1 is set as the form's menu. frm4WireTension2fill is called
' at the end, after every control has been placed and attached to the form.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Public Sub frm4WireTension2_Design()
        ' This panel is built first but added to Panelscroll2 near the end, so it shows on the
        ' Output tab. It starts hidden, and nothing in this method makes it visible.
        Panelsave.BackColor = Color.White
        Panelsave.Controls.Add(Panel6)
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(9, 80)
        Panelsave.Size = New System.Drawing.Size(216, 122)
        Panelsave.Visible = False

        Panel6.BackColor = System.Drawing.Color.Black
        Panel6.Location = New System.Drawing.Point(258, 0)
        Panel6.Size = New System.Drawing.Size(2, 112)

        Panel18.BackColor = System.Drawing.Color.Black
        ' A 1-pixel-wide black strip 102 pixels tall, drawn down the panel's left side starting 2
        ' pixels from the top.
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)

        Label2.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(8, 6)
        Label2.Size = New System.Drawing.Size(200, 22)
        Label2.Text = "File Name :"
        ' The text box, the Save button and the Cancel button all start at x 8 to 32 inside the
        ' 216-pixel panel. The buttons sit side by side at x 32 and x 112, each 70 pixels wide.
        TextBox3.Location = New System.Drawing.Point(8, 36)
        TextBox3.Size = New System.Drawing.Size(200, 22)
        TextBox3.Text = ""
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(32, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        Add_menu_items()

        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(240, 268)

        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "Input"
        ' The bar starts at y 29, just under the header panel, which ends at y -4 + 34 = 30. Its
        ' 217-pixel height reaches y 246.
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 217)

        Paneliput.Controls.Add(Label1)
        ' The negative offset cancels the child's y 4, so Label1 sits at y 0 on the tab page.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)

        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        ' Limits the header text to 30 characters. Its 30-pixel height fits about one line, and
        ' the vertical scroll bar handles any more.
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""

        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(txtValues3)
        Panelscroll1.Controls.Add(txtValues2)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(lblValues5)
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Size = New System.Drawing.Size(230, 240)

        ' Rows are spaced 36 pixels apart (38, 74, 110, 146, 182). The combo box takes the fifth
        ' row beside the friction label, where the other rows use text boxes.
        cboval0.Location = New System.Drawing.Point(128, 182)
        cboval0.Size = New System.Drawing.Size(98, 22)
        txtValues3.Location = New System.Drawing.Point(128, 146)
        txtValues3.Size = New System.Drawing.Size(98, 22)
        txtValues3.Text = ""
        txtValues2.Location = New System.Drawing.Point(128, 110)
        txtValues2.Size = New System.Drawing.Size(98, 22)
        txtValues2.Text = ""
        txtValues1.Location = New System.Drawing.Point(128, 74)
        txtValues1.Size = New System.Drawing.Size(98, 22)
        txtValues1.Text = ""
        txtValues0.Location = New System.Drawing.Point(128, 38)
        txtValues0.Size = New System.Drawing.Size(98, 22)
        txtValues0.Text = ""
        lblValues5.Location = New System.Drawing.Point(2, 182)
        lblValues5.Size = New System.Drawing.Size(126, 22)
        lblValues5.Text = "Coefficient of Friction "
        ' lblValues1 to lblValues4 get no Text here, so this method does not set their captions.
        lblValues4.Location = New System.Drawing.Point(2, 146)
        lblValues4.Size = New System.Drawing.Size(126, 30)
        lblValues3.Location = New System.Drawing.Point(2, 110)
        lblValues3.Size = New System.Drawing.Size(126, 30)
        lblValues2.Location = New System.Drawing.Point(2, 74)
        lblValues2.Size = New System.Drawing.Size(126, 30)
        lblValues1.Location = New System.Drawing.Point(2, 38)
        lblValues1.Size = New System.Drawing.Size(126, 30)

        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(304, 242)
        TabPage2.Text = "Output"
        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 217)
        Paneloput.Controls.Add(lblTitle)
        ' Uses the same -4 offset as the input header, so lblTitle lands at y 0 on the Output tab.
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(240, 34)

        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""

        Panelscroll2.Controls.Add(txtValOP2)
        Panelscroll2.Controls.Add(txtValOP1)
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO3)
        Panelscroll2.Controls.Add(lblValO2)
        Panelscroll2.Controls.Add(lblValO1)
        ' Added with the output rows, at (9, 80) and 122 pixels tall, so when shown it covers the
        ' region from y 80 to 202, over the second and third rows.
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(230, 240)

        ' Output rows are spaced 34 pixels apart (40, 74, 108), with value boxes at x 130 beside
        ' 128-pixel-wide labels.
        txtValOP2.Location = New System.Drawing.Point(130, 108)
        txtValOP2.Size = New System.Drawing.Size(96, 22)
        txtValOP2.Text = ""
        txtValOP1.Location = New System.Drawing.Point(130, 74)
        txtValOP1.Size = New System.Drawing.Size(96, 22)
        txtValOP1.Text = ""

        txtValOP0.Location = New System.Drawing.Point(130, 40)
        txtValOP0.Size = New System.Drawing.Size(96, 22)
        txtValOP0.Text = ""

        lblValO3.Location = New System.Drawing.Point(2, 108)
        lblValO3.Size = New System.Drawing.Size(128, 30)

        lblValO2.Location = New System.Drawing.Point(2, 74)
        lblValO2.Size = New System.Drawing.Size(128, 22)

        lblValO1.Location = New System.Drawing.Point(2, 40)
        lblValO1.Size = New System.Drawing.Size(128, 22)

        ' Adding the tab control attaches the whole control tree built above to the form.
        Controls.Add(TabControl1)
        Menu = MainMenu1

        MinimizeBox = False
        ' Runs last, after every control exists and has its layout.
        frm4WireTension2fill()

    End Sub

#End Region


#Region "Windows Form Designer generated code"

#End Region
End Class

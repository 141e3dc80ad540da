' Builds the whole two-tab calculator screen in code: an Input tab with nine labelled value rows
' and an Output tab with six labelled result boxes. Each tab has the same structure: a grey header
' field, a tall panel of rows, and a vertical scroll bar beside it. The Output tab also holds a
' hidden file-name box with Save and Cancel buttons. Menu items, the client size, the tab control
' and the menu are set up after the layout, and the fill routine runs last.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Public Sub frm4CableTensionSQR_Design()
        'TabControl1
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(234, 188)

        'TabPage1
        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(226, 162)
        TabPage1.Text = "Input"
        'VScrollBar1
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 135)
        'Panels

        'Paneliput
        Paneliput.Controls.Add(Label1)
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)
        'Label1
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""


        ' Panelscroll1
        Panelscroll1.Controls.Add(lblValues5)
        Panelscroll1.Controls.Add(cboval4)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(lblValues7)
        Panelscroll1.Controls.Add(cboval3)
        Panelscroll1.Controls.Add(lblValues9)
        Panelscroll1.Controls.Add(cboval2)
        Panelscroll1.Controls.Add(cboval1)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(cboval7)
        Panelscroll1.Controls.Add(cboval6)
        Panelscroll1.Controls.Add(lblValues6)
        Panelscroll1.Controls.Add(lblValues8)
        Panelscroll1.Controls.Add(cboval5)
        Panelscroll1.Controls.Add(txtValues0)
        ' The panel is 260 high but the page is only 162. The last row ends at 228+22=250, so the
        ' lower rows are hidden until the panel is scrolled.
        Panelscroll1.Size = New System.Drawing.Size(230, 260)

        ' In the first five rows, caption lblValuesN pairs with cboval(N-1) and sits 2 pixels
        ' lower. For example, lblValues5 at y=132 sits beside cboval4 at y=130.
        lblValues5.Location = New System.Drawing.Point(0, 132)
        lblValues5.Size = New System.Drawing.Size(130, 20)
        lblValues5.Text = "Number of Conductors "
        cboval4.Location = New System.Drawing.Point(130, 130)
        cboval4.Size = New System.Drawing.Size(96, 22)

        lblValues2.Location = New System.Drawing.Point(0, 60)
        lblValues2.Size = New System.Drawing.Size(130, 20)
        lblValues2.Text = "Size"
        'lblValues1
        lblValues1.Location = New System.Drawing.Point(0, 36)
        lblValues1.Size = New System.Drawing.Size(130, 20)
        lblValues1.Text = "Material"
        ' Rows step 24 pixels: 36, 60, 84, 108, 132, 156 for the captions.
        lblValues3.Location = New System.Drawing.Point(0, 84)
        lblValues3.Size = New System.Drawing.Size(130, 20)
        lblValues3.Text = "Coefficient of Friction "
        lblValues4.Location = New System.Drawing.Point(0, 108)
        lblValues4.Size = New System.Drawing.Size(130, 20)
        lblValues4.Text = "Weight Multiplier"

        ' From this row on, the caption and control share the same y. The caption index is two
        ' above the combo index because txtValues0 takes the sixth row. For example, lblValues7 at
        ' y=180 pairs with cboval5.
        lblValues7.Location = New System.Drawing.Point(0, 180)
        lblValues7.Size = New System.Drawing.Size(130, 20)
        lblValues7.Text = "Add-Sub Weight "
        cboval3.Location = New System.Drawing.Point(130, 106)
        cboval3.Size = New System.Drawing.Size(96, 22)

        lblValues9.Location = New System.Drawing.Point(0, 228)
        lblValues9.Size = New System.Drawing.Size(130, 20)
        lblValues9.Text = "Incline up-down "
        cboval2.Location = New System.Drawing.Point(130, 82)
        cboval2.Size = New System.Drawing.Size(96, 22)




        cboval1.Location = New System.Drawing.Point(130, 58)
        cboval1.Size = New System.Drawing.Size(96, 22)


        cboval0.Location = New System.Drawing.Point(130, 34)
        cboval0.Size = New System.Drawing.Size(96, 22)

        cboval7.Location = New System.Drawing.Point(130, 228)
        cboval7.Size = New System.Drawing.Size(96, 22)

        cboval6.Location = New System.Drawing.Point(130, 204)
        cboval6.Size = New System.Drawing.Size(96, 22)
        'lblValues6
        lblValues6.Location = New System.Drawing.Point(0, 156)
        lblValues6.Size = New System.Drawing.Size(130, 20)
        lblValues6.Text = "Length (ft)"
        lblValues8.Location = New System.Drawing.Point(0, 204)
        lblValues8.Size = New System.Drawing.Size(130, 20)
        lblValues8.Text = "Degrees of incline"
        cboval5.Location = New System.Drawing.Point(130, 180)
        cboval5.Size = New System.Drawing.Size(96, 22)
        'txtValues0
        txtValues0.Location = New System.Drawing.Point(130, 154)
        txtValues0.Size = New System.Drawing.Size(96, 22)
        txtValues0.Text = ""


        'TabPage2
        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(226, 162)
        TabPage2.Text = "Output"
        'VScrollBar2
        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 135)
        'Panels

        'Paneloput
        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(240, 34)

        'lblTitle
        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""


        'Panelscroll2
        Panelscroll2.Controls.Add(lblValO4)
        Panelscroll2.Controls.Add(txtValOP2)
        Panelscroll2.Controls.Add(txtValOP5)
        Panelscroll2.Controls.Add(lblValO5)
        Panelscroll2.Controls.Add(txtValOP4)
        Panelscroll2.Controls.Add(txtValOP3)
        Panelscroll2.Controls.Add(txtValOP1)
        Panelscroll2.Controls.Add(txtValOP0)

        Panelscroll2.Controls.Add(lblValO6)
        Panelscroll2.Controls.Add(lblValO3)
        Panelscroll2.Controls.Add(lblValO2)
        Panelscroll2.Controls.Add(lblValO1)

        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(230, 260)



        'Panelsave
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(11, 58)
        Panelsave.Size = New System.Drawing.Size(202, 86)
        Panelsave.Visible = False

        ' This 1-pixel-wide black strip draws a left border line. Its height of 102 is clipped to
        ' the panel's 86.
        Panel18.BackColor = System.Drawing.Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)
        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(8, 6)
        Label2.Size = New System.Drawing.Size(186, 22)
        Label2.Text = "File Name :"
        TextBox3.Location = New System.Drawing.Point(6, 32)
        TextBox3.Size = New System.Drawing.Size(188, 22)
        TextBox3.Text = ""
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(24, 60)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(104, 60)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        'Labels
        'lblValO4
        lblValO4.Location = New System.Drawing.Point(2, 140)
        lblValO4.Size = New System.Drawing.Size(126, 30)
        lblValO4.Text = "Maximum Pulling Length (ft)"
        'txtValOP2
        txtValOP2.Location = New System.Drawing.Point(130, 106)
        txtValOP2.Size = New System.Drawing.Size(96, 22)
        txtValOP2.Text = ""
        'txtValOP5
        txtValOP5.Location = New System.Drawing.Point(130, 208)
        txtValOP5.Size = New System.Drawing.Size(96, 22)
        txtValOP5.Text = ""
        'lblValO5
        lblValO5.Location = New System.Drawing.Point(2, 174)
        lblValO5.Size = New System.Drawing.Size(126, 30)
        lblValO5.Text = "Reel Tension (lb)"
        'txtValOP4
        txtValOP4.Location = New System.Drawing.Point(130, 174)
        txtValOP4.Size = New System.Drawing.Size(96, 22)
        txtValOP4.Text = ""
        'txtValOP3
        txtValOP3.Location = New System.Drawing.Point(130, 140)
        txtValOP3.Size = New System.Drawing.Size(96, 22)
        txtValOP3.Text = ""
        'txtValOP1
        txtValOP1.Location = New System.Drawing.Point(130, 72)
        txtValOP1.Size = New System.Drawing.Size(96, 22)
        txtValOP1.Text = ""
        'txtValOP0
        txtValOP0.Location = New System.Drawing.Point(130, 38)
        txtValOP0.Size = New System.Drawing.Size(96, 22)
        txtValOP0.Text = ""


        lblValO6.Location = New System.Drawing.Point(2, 208)
        lblValO6.Size = New System.Drawing.Size(126, 30)
        lblValO6.Text = "Pulling Tension (lb)"
        lblValO3.Location = New System.Drawing.Point(2, 106)
        lblValO3.Size = New System.Drawing.Size(126, 30)
        lblValO3.Text = "Maximum Pulling Tension (lb)"
        lblValO2.Location = New System.Drawing.Point(2, 72)
        lblValO2.Size = New System.Drawing.Size(126, 30)
        lblValO2.Text = "Total Weight of one foot of wire(s)"
        lblValO1.Location = New System.Drawing.Point(2, 38)
        lblValO1.Size = New System.Drawing.Size(126, 30)
        lblValO1.Text = "Circular mil area "

        ' Menu items are added before MainMenu1 is attached to the form. The 192-pixel client
        ' height leaves 4 pixels below the 188-high tab control.
        Add_menu_items()
        ClientSize = New System.Drawing.Size(234, 192)
        Me.Controls.Add(TabControl1)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False
        ' This runs only after every control is sized, placed and added to the form, so the fill
        ' routine can assume the full layout exists.
        frm4CableTensionfill()

    End Sub

#End Region
End Class

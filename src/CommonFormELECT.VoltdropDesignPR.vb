' Builds the whole layout of a two-page form in code: an Input page for a voltage-drop calculation
' and an Output page for its results. The single method creates a parent-child tree of tab pages,
' panels, labels, combo boxes and text boxes by adding each control to its container and then
' setting its position, size and text. The tab control is attached to the form only at the end, so
' the tree is complete when it becomes visible. The combo boxes, text boxes and the title box are
' left empty.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Each page follows the same pattern: a vertical scroll bar, a 34-pixel header panel holding a
    ''' centred grey title box, and a panel of label and field pairs. Values are in pixels and
    ''' relative to each control's container.
    ''' </summary>
    Public Sub frm4Voltdrop_DesignPR()
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        ' Index 0 is TabPage1, because it was added first, so the form opens on the Input page.
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(240, 268)
        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "Input"
        ' At x 227 the scroll bar sits just right of Panelscroll1, which spans x 0 to 225. It
        ' starts at y 29, just under the header panel.
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 217)
        Paneliput.Controls.Add(Label1)
        ' The panel starts at y -4 and its box sits at y 4 inside it, so the box's top edge lines
        ' up with the page's top edge at y 0.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)
        ' The control is configured with text-box properties (MaxLength, Multiline, ScrollBars),
        ' not label ones, so it shows a text area of at most 30 characters with a vertical scroll
        ' bar.
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""
        Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' Rows are matched by y coordinate, not by name suffix. For example, lblValues1 "Material"
        ' and cboval0 are both at y 42, and lblValues2 "Size" goes with cboval1 at y 68.
        Panelscroll1.Controls.Add(cboval2)
        Panelscroll1.Controls.Add(cboval1)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(lblValues5)
        Panelscroll1.Size = New System.Drawing.Size(226, 238)
        cboval2.Location = New System.Drawing.Point(124, 94)
        cboval2.Size = New System.Drawing.Size(100, 22)
        cboval1.Location = New System.Drawing.Point(124, 68)
        cboval1.Size = New System.Drawing.Size(100, 22)
        ' The first row is at y 42, below the header strip, which ends at y 30, because
        ' Panelscroll1 keeps its default location at the page origin.
        cboval0.Location = New System.Drawing.Point(124, 42)
        cboval0.Size = New System.Drawing.Size(100, 22)
        ' The two free-entry fields follow the three combo rows: length at y 120 and load at y
        ' 154.
        txtValues0.Location = New System.Drawing.Point(124, 120)
        txtValues0.Size = New System.Drawing.Size(100, 22)
        lblValues4.Location = New System.Drawing.Point(2, 120)
        lblValues4.Size = New System.Drawing.Size(114, 30)
        lblValues4.Text = "1-way circuit length (ft) "
        lblValues3.Location = New System.Drawing.Point(2, 94)
        lblValues3.Size = New System.Drawing.Size(114, 20)
        lblValues3.Text = "Voltage and Phase"
        lblValues2.Location = New System.Drawing.Point(2, 68)
        lblValues2.Size = New System.Drawing.Size(114, 20)
        lblValues2.Text = "Size"
        lblValues1.Location = New System.Drawing.Point(2, 42)
        lblValues1.Size = New System.Drawing.Size(114, 20)
        lblValues1.Text = "Material "
        txtValues1.Location = New System.Drawing.Point(124, 154)
        txtValues1.Size = New System.Drawing.Size(100, 22)
        ' The load label is at y 156 and its field is at y 154. The label is 2 pixels lower to
        ' line up with the field's text.
        lblValues5.Location = New System.Drawing.Point(2, 156)
        lblValues5.Size = New System.Drawing.Size(114, 20)
        lblValues5.Text = "Enter Load (amp) "
        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(232, 242)
        TabPage2.Text = "Output"
        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 217)
        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(240, 34)
        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""
        lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' Output rows again pair by position: txtValOP0 at y 44 goes with lblValO1, volts of drop;
        ' txtValOP1 at y 70 goes with lblValO2, load end voltage; txtValOP2 at y 104 goes with
        ' lblValO3, cma; txtValOP3 at y 130 goes with lblValO4, percent drop.
        Panelscroll2.Controls.Add(txtValOP2)
        Panelscroll2.Controls.Add(txtValOP1)
        Panelscroll2.Controls.Add(txtValOP3)
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO4)
        Panelscroll2.Controls.Add(lblValO3)
        Panelscroll2.Controls.Add(lblValO2)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(228, 238)
        txtValOP2.Location = New System.Drawing.Point(126, 104)
        txtValOP2.Size = New System.Drawing.Size(100, 22)
        txtValOP1.Location = New System.Drawing.Point(126, 70)
        txtValOP1.Size = New System.Drawing.Size(100, 22)
        txtValOP3.Location = New System.Drawing.Point(126, 130)
        txtValOP3.Size = New System.Drawing.Size(100, 22)
        txtValOP0.Location = New System.Drawing.Point(126, 44)
        txtValOP0.Size = New System.Drawing.Size(100, 22)
        lblValO4.Location = New System.Drawing.Point(2, 132)
        lblValO4.Size = New System.Drawing.Size(120, 20)
        lblValO4.Text = "Voltage drop (%) "
        lblValO3.Location = New System.Drawing.Point(2, 106)
        lblValO3.Size = New System.Drawing.Size(120, 20)
        lblValO3.Text = "cma of conductor"
        lblValO2.Location = New System.Drawing.Point(2, 70)
        lblValO2.Size = New System.Drawing.Size(120, 30)
        lblValO2.Text = "Circuit  load end Voltage "
        lblValO1.Location = New System.Drawing.Point(2, 44)
        lblValO1.Size = New System.Drawing.Size(120, 20)
        lblValO1.Text = "Voltage drop (volt)"
        ' The save box is a white panel with a file-name field and Save and Cancel buttons. It is
        ' a child of Panelscroll2 and is placed over the result rows, from y 80 to y 202.
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel6)
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(9, 80)
        Panelsave.Size = New System.Drawing.Size(216, 122)
        ' The save box starts hidden, so the Output page first shows only the results. Showing it
        ' is left to code outside this method.
        Panelsave.Visible = False
        ' Panel6 and Panel18 are narrow black strips, 2 and 1 pixels wide, drawn as vertical lines
        ' inside the save box.
        Panel6.BackColor = System.Drawing.Color.Black
        Panel6.Location = New System.Drawing.Point(258, 0)
        Panel6.Size = New System.Drawing.Size(2, 112)
        Panel18.BackColor = System.Drawing.Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)
        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(8, 6)
        Label2.Size = New System.Drawing.Size(200, 22)
        Label2.Text = "File Name :"
        TextBox3.Location = New System.Drawing.Point(8, 36)
        TextBox3.Size = New System.Drawing.Size(200, 22)
        TextBox3.Text = ""
        ' The two buttons share one row at y 78 and are 70 pixels wide. Cancel starts at x 112, 10
        ' pixels after Save ends at x 102.
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(32, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"
        ' The tab control is added to the form only after every child is configured, so its full
        ' tree appears at once.
        Me.Controls.Add(TabControl1)
        ' The form uses MainMenu1 as its menu bar and shows no minimize button.
        Me.Menu = MainMenu1
        Me.MinimizeBox = False
    End Sub

End Class

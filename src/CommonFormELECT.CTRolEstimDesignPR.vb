' Lays out a two-tab data-entry form. It sets position, size, caption and parent for each control,
' but creates none of them. The Input page holds a header strip, a vertical scroll bar and a
' scroll panel of labelled combo boxes and text boxes. The Output page holds the same kind of
' header and scroll bar, plus a panel with one result row and a hidden file-name save box. Every
' control named here must already exist before the method runs, because it only assigns properties
' and calls Controls.Add.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' Children are attached to their containers bottom-up, and TabControl1 is put on the form only
    ''' at the end. Calling this before the control fields are assigned would throw a
    ''' NullReferenceException on the first member access.
    ''' </summary>
    Public Sub frm4CTRolEstim_DesignPR()

        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        ' Index 0 makes the Input page the one visible when the form opens.
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(240, 268)

        '******************Tab Control1         Page1 ************************
        TabPage1.Controls.Add(VScrollBar1)
        ' In WinForms, earlier-added children sit higher in z-order. So VScrollBar1 covers
        ' Paneliput, and Paneliput covers the top of Panelscroll1, which stays at its default
        ' location of (0,0).
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)

        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "Input"


        '******************Tab Control1       Page1   Scroll Panel **************


        ComboBox4.Location = New System.Drawing.Point(4, 212)
        ' The four ComboBoxes start hidden. They share y=212 and are spaced only 20 px apart while
        ' each is 100 px wide, so they would overlap if shown together.
        ComboBox4.Size = New System.Drawing.Size(100, 22)
        ComboBox4.Visible = False
        ComboBox3.Location = New System.Drawing.Point(24, 212)
        ComboBox3.Size = New System.Drawing.Size(100, 22)
        ComboBox3.Visible = False
        ComboBox2.Location = New System.Drawing.Point(44, 212)
        ComboBox2.Size = New System.Drawing.Size(100, 22)
        ComboBox2.Visible = False
        ComboBox1.Location = New System.Drawing.Point(64, 212)
        ComboBox1.Size = New System.Drawing.Size(100, 22)
        ComboBox1.Visible = False

        ' The two text-box rows continue the value column below cboval4 at y=130, at 154 and then
        ' 180.
        txtValues1.Location = New System.Drawing.Point(130, 180)
        txtValues1.Size = New System.Drawing.Size(96, 22)

        txtValues0.Location = New System.Drawing.Point(130, 154)
        txtValues0.Size = New System.Drawing.Size(96, 22)

        lblValues7.Location = New System.Drawing.Point(2, 178)
        ' This label is 30 px tall instead of 20 so its longer caption can wrap onto a second
        ' line.
        lblValues7.Size = New System.Drawing.Size(128, 30)
        lblValues7.Text = "Tension for roller section"

        lblValues6.Location = New System.Drawing.Point(2, 154)
        lblValues6.Size = New System.Drawing.Size(128, 20)
        lblValues6.Text = "Height to roller (ft)"


        ' MaxLength, Multiline and ScrollBars are TextBox properties, so Label1 is a text box used
        ' as a header. MaxLength limits only what the user types, not text assigned in code.
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""

        ' Value controls form one column at x=130, stepping 24 px per row: 34, 58, 82, 106, 130.
        ' Labels at x=2 with width 128 end exactly at x=130, so each caption sits flush against
        ' its field.
        cboval4.Location = New System.Drawing.Point(130, 130)
        cboval4.Size = New System.Drawing.Size(96, 22)

        cboval3.Location = New System.Drawing.Point(130, 106)
        cboval3.Size = New System.Drawing.Size(96, 22)

        cboval2.Location = New System.Drawing.Point(130, 82)
        cboval2.Size = New System.Drawing.Size(96, 22)

        cboval1.Location = New System.Drawing.Point(130, 58)
        cboval1.Size = New System.Drawing.Size(96, 22)

        cboval0.Location = New System.Drawing.Point(130, 34)
        cboval0.Size = New System.Drawing.Size(96, 22)


        lblValues5.Location = New System.Drawing.Point(2, 130)
        lblValues5.Size = New System.Drawing.Size(128, 20)
        lblValues5.Text = "Add-Sub Weight "


        lblValues4.Location = New System.Drawing.Point(2, 106)
        lblValues4.Size = New System.Drawing.Size(128, 20)
        lblValues4.Text = "Number of Conductors "

        lblValues3.Location = New System.Drawing.Point(2, 82)
        lblValues3.Size = New System.Drawing.Size(128, 20)
        lblValues3.Text = "Weight Multiplier"

        lblValues2.Location = New System.Drawing.Point(2, 58)
        lblValues2.Size = New System.Drawing.Size(128, 20)
        lblValues2.Text = "Size"

        lblValues1.Location = New System.Drawing.Point(2, 34)
        lblValues1.Size = New System.Drawing.Size(128, 20)
        lblValues1.Text = "Material"

        '*********************************************************************
        '******************Tab Control1         Page2 ************************

        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)

        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(390, 242)
        TabPage2.Text = "Output"

        ' lblTitle repeats Label1's header setup for the Output page.
        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""


        ' The single output row sits at y=40, aligned with its caption lblValO1 at the same y.
        txtValOP0.Location = New System.Drawing.Point(124, 40)
        txtValOP0.Size = New System.Drawing.Size(98, 22)

        lblValO1.Location = New System.Drawing.Point(2, 40)
        lblValO1.Size = New System.Drawing.Size(114, 22)
        lblValO1.Text = "Dist. bet. rollers (ft)"


        '******************Tab Control1       Page1   Scroll Panel **************


        Panelscroll1.Controls.Add(ComboBox4)
        Panelscroll1.Controls.Add(ComboBox3)
        Panelscroll1.Controls.Add(ComboBox2)
        Panelscroll1.Controls.Add(ComboBox1)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(lblValues7)
        Panelscroll1.Controls.Add(lblValues6)
        Panelscroll1.Controls.Add(cboval4)
        Panelscroll1.Controls.Add(cboval3)
        Panelscroll1.Controls.Add(cboval2)
        Panelscroll1.Controls.Add(cboval1)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(lblValues5)
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Size = New System.Drawing.Size(228, 240)

        Paneliput.Controls.Add(Label1)
        ' The y offset of -4 plus Label1's own y of 4 puts the header text at the tab page's top
        ' edge. The 34-px height ends at y=30, one pixel below where VScrollBar1 starts at 29.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)

        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        ' With the default LargeChange of 10, the highest Value a user can reach by scrolling is
        ' 91 - 10 + 1 = 82.
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 217)


        '******************Tab Control1       Page2   Scroll Panel **************
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO1)
        ' Panelsave is a child of Panelscroll2, so it moves with the output rows rather than
        ' staying fixed on the page.
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(226, 240)

        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(240, 34)

        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 217)

        '******************Tab Control1       Page2   save SubPanel *********'
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel6)
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)

        Panelsave.Location = New System.Drawing.Point(9, 80)
        Panelsave.Size = New System.Drawing.Size(216, 122)
        ' The save box starts hidden; the Save and Cancel buttons inside it do nothing until the
        ' panel is made visible.
        Panelsave.Visible = False

        Panel6.BackColor = System.Drawing.Color.Black
        Panel6.Location = New System.Drawing.Point(258, 0)
        Panel6.Size = New System.Drawing.Size(2, 112)

        Panel18.BackColor = System.Drawing.Color.Black
        ' A 1-px-wide black strip, 102 px tall, at the panel's left edge draws a border line
        ' against the white background.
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


        ' Both buttons share the same bold 9-point font and 70×20 size. They are placed 10 px
        ' apart at x=32 and x=112 on the same row.
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(32, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"

        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        ' The tab control joins the form only after all its pages and panels are configured.
        ' MinimizeBox is turned off, and MainMenu1 becomes the form's menu bar.
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False

    End Sub


#End Region

End Class

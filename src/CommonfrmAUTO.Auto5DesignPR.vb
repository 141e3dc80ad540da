' Builds the layout of a two-tab fuel injector sizing form. The Input tab holds labelled fields
' for brake specific fuel consumption, injector count, horsepower, injector flow rate and old and
' new fuel pressure. The Output tab shows injector size and holds a hidden file-name save panel.
' Auto5_designPR only positions, sizes, labels and nests controls that are already form members,
' so each one must be constructed before it runs. Controls go into panels, panels into tab pages,
' and tab pages into TabControl1, which is attached to the form near the end.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form


    Public Sub Auto5_designPR()



        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)

        ' Index 0 is TabPage1, the first page added, so the form opens on the Input tab.
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(240, 268)

        ' In WinForms, earlier-added children sit higher in the z-order, so the scroll bar and
        ' header panel are drawn above Panelscroll1 where they overlap it.
        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "Input"

        ' ComboBox1 starts hidden, one row below the last visible field at y 184, so it takes no
        ' visible space until shown.
        ComboBox1.Location = New System.Drawing.Point(76, 210)
        ComboBox1.Size = New System.Drawing.Size(98, 22)
        ComboBox1.Visible = False

        ' Input rows use a 28-pixel pitch (100, 128, 156, 184). Labels fill x 0 to 126 and fields
        ' fill x 126 to 222, which stays inside the 226-wide Panelscroll1.
        txtValues3.Location = New System.Drawing.Point(126, 184)
        txtValues3.Size = New System.Drawing.Size(96, 22)
 
        lblValues6.Location = New System.Drawing.Point(0, 184)
        lblValues6.Size = New System.Drawing.Size(126, 22)
        lblValues6.Text = "New Fuel Pressure"


        ' cboval1 lines up with lblValues2 at y 72, and cboval0 lines up with lblValues1 at y 38.
        cboval1.Location = New System.Drawing.Point(126, 72)
        cboval1.Size = New System.Drawing.Size(96, 22)

        lblValues5.Location = New System.Drawing.Point(0, 156)
        lblValues5.Size = New System.Drawing.Size(126, 22)
        lblValues5.Text = "Old Fuel Pressure"

        txtValues2.Location = New System.Drawing.Point(126, 156)
        txtValues2.Size = New System.Drawing.Size(96, 22)


        txtValues1.Location = New System.Drawing.Point(126, 128)
        txtValues1.Size = New System.Drawing.Size(96, 22)


        txtValues0.Location = New System.Drawing.Point(126, 100)
        txtValues0.Size = New System.Drawing.Size(96, 22)


        ' Label1 is configured as a centred multiline text box spanning the full 240-pixel width,
        ' and it serves as the Input tab's header.
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center


        cboval0.Location = New System.Drawing.Point(126, 38)
        cboval0.Size = New System.Drawing.Size(96, 22)


        lblValues4.Location = New System.Drawing.Point(0, 128)
        lblValues4.Size = New System.Drawing.Size(126, 22)
        lblValues4.Text = "Injector Flow Rate"


        lblValues3.Location = New System.Drawing.Point(0, 100)
        lblValues3.Size = New System.Drawing.Size(126, 22)
        lblValues3.Text = "Horsepower"


        lblValues2.Location = New System.Drawing.Point(0, 72)
        lblValues2.Size = New System.Drawing.Size(126, 22)
        lblValues2.Text = "Number of Injectors"

        lblValues1.Location = New System.Drawing.Point(0, 38)
        ' This label is 28 pixels high rather than 22 so its longer text has room to wrap onto two
        ' lines.
        lblValues1.Size = New System.Drawing.Size(126, 28)
        lblValues1.Text = "Brake Specific Fuel consumption"

        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(232, 242)
        TabPage2.Text = "Output"


        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center


        ' The output row mirrors the input layout, shifted two pixels right: a 126-wide label
        ' followed by a 96-wide value box.
        txtValOP0.Location = New System.Drawing.Point(128, 40)
        txtValOP0.Size = New System.Drawing.Size(96, 22)

        lblValO1.Location = New System.Drawing.Point(2, 40)
        lblValO1.Size = New System.Drawing.Size(126, 30)
        lblValO1.Text = "Injector Size US (lbs/hour) "


        ' The save panel starts invisible and is nested in Panelscroll2, so when shown it overlays
        ' the output rows. At x 9 with a width of 216 it ends at 225, within the 228-wide panel.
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


        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' The two 70-pixel buttons at x 32 and x 112 leave a 10-pixel gap between them.
        Buttonsave.Location = New System.Drawing.Point(32, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"

        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(cboval1)
        Panelscroll1.Controls.Add(lblValues6)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(lblValues4)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(txtValues3)
        Panelscroll1.Controls.Add(ComboBox1)
        Panelscroll1.Controls.Add(txtValues2)
        Panelscroll1.Controls.Add(lblValues5)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(txtValues0)
        ' No Location is set, so this panel keeps the default of (0, 0) beneath the header panel.
        Panelscroll1.Size = New System.Drawing.Size(226, 238)

        Paneliput.Controls.Add(Label1)
        ' Placing the header panel at y -4 puts Label1, which sits at y 4 within it, flush with
        ' the top of the page.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)

        ' The scroll bar sits at x 227, just right of the 226-wide scroll panel and below the
        ' 34-pixel header.
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 217)

        'Display output
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO1)
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(228, 238)

        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(240, 34)

        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 217)

        ' Adding TabControl1 here attaches the whole assembled control tree to the form in one
        ' step.
        Controls.Add(TabControl1)

        Menu = MainMenu1

        ' Minimize is turned off, so the window offers no minimize control.
        MinimizeBox = False


        Text = "Fuel Injector Size  - EngCalc"

    End Sub

#Region " Windows Form Designer generated code "

#End Region

End Class

' Lays out a two-tab resistor calculator screen by placing, sizing and captioning controls
' declared elsewhere in this partial form. The single method adds both tab pages, then gives each
' page a title strip, a scrolling panel of labelled text boxes with Calculate, Save and Clear
' buttons, and a vertical scroll bar, before attaching the tab control and menu to the form. Each
' scrolling panel also holds a hidden white file-name panel with its own Save and Cancel buttons,
' placed at the same offset on both tabs. Only layout and text are set here and no handlers are
' wired, so every referenced control must already exist when this runs.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole layout in one pass; the order of Controls.Add calls sets stacking, because
    ''' earlier-added children sit higher in the z-order.
    ''' </summary>
    Sub frm4SPResistorLAND_Design()

        ' Adding TabPage1 first makes it index 0, so selecting index 0 opens the form on the "SP
        ' Res" page.
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.SelectedIndex = 0

        ' The width of 314 matches the client width set at the end, so the tab control fills the
        ' form across; its height of 187 is 2 pixels short of the client height of 189.
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)

        ' The scroll bar and title panel are added before the scrolling panel, so they are drawn
        ' over it wherever they overlap.
        TabPage1.Controls.Add(Me.VScrollBar1)
        TabPage1.Controls.Add(Me.Paneliput)
        TabPage1.Controls.Add(Me.Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(306, 161)
        TabPage1.Text = "SP Res"

        ' VB names are case-insensitive, so But_calc here is the same field later added as
        ' but_calc; the three buttons start 72 pixels apart (40, 112, 184) and are 70 wide,
        ' leaving 2-pixel gaps.
        But_calc.Location = New System.Drawing.Point(40, 130)
        But_calc.Size = New System.Drawing.Size(70, 20)
        But_calc.Text = "Calculate"

        But_save.Location = New System.Drawing.Point(112, 130)
        But_save.Size = New System.Drawing.Size(70, 20)
        But_save.Text = "Save"

        But_clear.Location = New System.Drawing.Point(184, 130)
        But_clear.Size = New System.Drawing.Size(70, 20)
        But_clear.Text = "Clear"

        ' Text boxes sit at x 190, just right of the 170-wide labels that start at x 2, and each
        ' shares a row with its label: y 36 for resistance, 74 for series, 104 for parallel.
        txtValues2.Location = New System.Drawing.Point(190, 104)
        txtValues2.Size = New System.Drawing.Size(112, 22)
        txtValues2.Text = ""

        lblValues3.Location = New System.Drawing.Point(2, 104)
        lblValues3.Size = New System.Drawing.Size(170, 22)
        lblValues3.Text = "Total Parallel R (ohm)"
        lblValues3.TextAlign = ContentAlignment.TopCenter

        txtValues1.Location = New System.Drawing.Point(190, 74)
        txtValues1.Size = New System.Drawing.Size(112, 22)
        txtValues1.Text = ""

        txtValues0.Location = New System.Drawing.Point(190, 36)
        txtValues0.Size = New System.Drawing.Size(112, 22)
        txtValues0.Text = ""

        ' Despite its name, Label1 is given text-box properties (MaxLength, Multiline,
        ' ScrollBars); it forms a 30-pixel gray title strip limited to 30 characters.
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(320, 30)
        Me.Label1.Text = ""

        lblValues2.Location = New System.Drawing.Point(2, 74)
        lblValues2.Size = New System.Drawing.Size(170, 22)
        lblValues2.Text = "Total Series R (ohm)"
        lblValues2.TextAlign = ContentAlignment.TopCenter

        lblValues1.Location = New System.Drawing.Point(2, 36)
        lblValues1.Size = New System.Drawing.Size(170, 22)
        lblValues1.Text = "Resistance (ohm)"
        lblValues1.TextAlign = ContentAlignment.TopCenter

        ' The second tab repeats the first tab's structure with separately named controls, so a
        ' change to one tab's layout has to be copied to the other by hand.
        TabPage2.Controls.Add(Me.VScrollBar2)
        TabPage2.Controls.Add(Me.Paneloput)
        TabPage2.Controls.Add(Me.Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(704, 161)
        TabPage2.Text = "   R2"

        'BUTTONS
        but_calc1.Location = New System.Drawing.Point(40, 130)
        but_calc1.Size = New System.Drawing.Size(70, 20)
        but_calc1.Text = "Calculate"

        but_save1.Location = New System.Drawing.Point(112, 130)
        but_save1.Size = New System.Drawing.Size(70, 20)
        but_save1.Text = "Save"

        but_clear1.Location = New System.Drawing.Point(184, 130)
        but_clear1.Size = New System.Drawing.Size(70, 20)
        but_clear1.Text = "Clear"

        ' Rows pair by height: N0 at y 40 with the "R1" label at 42, N1 at 68 with "Total R", and
        ' N2 at 102 with "R2" at 104.
        txtValuesN2.Location = New System.Drawing.Point(190, 102)
        txtValuesN2.Size = New System.Drawing.Size(112, 22)
        txtValuesN2.Text = ""

        txtValuesN1.Location = New System.Drawing.Point(190, 68)
        txtValuesN1.Size = New System.Drawing.Size(112, 22)
        txtValuesN1.Text = ""

        txtValuesN0.Location = New System.Drawing.Point(190, 40)
        txtValuesN0.Size = New System.Drawing.Size(112, 22)
        txtValuesN0.Text = ""

        lblValuesN3.Location = New System.Drawing.Point(2, 104)
        lblValuesN3.Size = New System.Drawing.Size(170, 20)
        lblValuesN3.Text = "R2 (ohm)"
        lblValuesN3.TextAlign = ContentAlignment.TopCenter

        lblValuesN2.Location = New System.Drawing.Point(2, 68)
        lblValuesN2.Size = New System.Drawing.Size(172, 20)
        lblValuesN2.Text = "Total R (ohm)"
        lblValuesN2.TextAlign = ContentAlignment.TopCenter

        lblValuesN1.Location = New System.Drawing.Point(2, 42)
        lblValuesN1.Size = New System.Drawing.Size(172, 20)
        lblValuesN1.Text = "R1 (ohm)"
        lblValuesN1.TextAlign = ContentAlignment.TopCenter

        ' lblTitle plays the same role on the second tab as Label1 does on the first, with
        ' identical geometry.
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(320, 30)
        Me.lblTitle.Text = ""

        ' Panel3 is a 2-pixel black rule at y 64, between the resistance row and the series row;
        ' Panel_save is put inside this panel so it shares its position.
        Me.Panelscroll1.Controls.Add(Me.Panel3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.but_calc)
        Me.Panelscroll1.Controls.Add(Me.but_save)
        Me.Panelscroll1.Controls.Add(Me.but_clear)
        Me.Panelscroll1.Controls.Add(Me.Panel_save)
        Me.Panelscroll1.Size = New System.Drawing.Size(308, 184)

        ' The file-name panel covers the input rows at (24, 36), 260 by 110, and starts hidden;
        ' nothing in this method shows it.
        Me.Panel_save.BackColor = System.Drawing.Color.White
        Me.Panel_save.Controls.Add(Me.Panel_18)
        Me.Panel_save.Controls.Add(Me.Label_2)
        Me.Panel_save.Controls.Add(Me.TextBox_3)
        Me.Panel_save.Controls.Add(Me.Button_save)
        Me.Panel_save.Controls.Add(Me.Button_cancel)
        Me.Panel_save.Location = New System.Drawing.Point(24, 36)
        Me.Panel_save.Size = New System.Drawing.Size(260, 110)
        Me.Panel_save.Visible = False

        ' A 1-pixel-wide, 102-high black strip draws a line along the panel's left edge.
        Me.Panel_18.BackColor = System.Drawing.Color.Black
        Me.Panel_18.Location = New System.Drawing.Point(0, 2)
        Me.Panel_18.Size = New System.Drawing.Size(1, 102)

        Me.Label_2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label_2.ForeColor = System.Drawing.Color.Black
        Me.Label_2.Location = New System.Drawing.Point(6, 6)
        Me.Label_2.Size = New System.Drawing.Size(250, 22)
        Me.Label_2.Text = "File Name :"

        Me.TextBox_3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox_3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox_3.Text = ""

        Me.Button_save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button_save.Location = New System.Drawing.Point(22, 78)
        Me.Button_save.Size = New System.Drawing.Size(70, 20)
        Me.Button_save.Text = "Save"
        '' Button_cancel
        Me.Button_cancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button_cancel.Location = New System.Drawing.Point(154, 78)
        Me.Button_cancel.Size = New System.Drawing.Size(70, 20)
        Me.Button_cancel.Text = "Cancel"

        Me.Paneliput.Controls.Add(Me.Label1)
        ' With y at -4 and height 34, the panel spans -4 to 30 on the page, so the 30-high title
        ' box placed at y 4 inside it shows at 0 to 30.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(320, 34)

        'VScrollBar1
        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        ' The bar begins at y 29, just under the title strip, and is 136 high; nothing here links
        ' its value to the scrolling panel.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)

        ' Panel1 is the second tab's horizontal rule, at y 94 between the "Total R" and "R2" rows.
        Me.Panelscroll2.Controls.Add(Me.Panel1)
        Me.Panelscroll2.Controls.Add(Me.lblValuesN2)
        Me.Panelscroll2.Controls.Add(Me.txtValuesN1)
        Me.Panelscroll2.Controls.Add(Me.txtValuesN2)
        Me.Panelscroll2.Controls.Add(Me.txtValuesN0)
        Me.Panelscroll2.Controls.Add(Me.lblValuesN1)
        Me.Panelscroll2.Controls.Add(Me.lblValuesN3)
        Me.Panelscroll2.Controls.Add(Me.but_calc1)
        Me.Panelscroll2.Controls.Add(Me.but_save1)
        Me.Panelscroll2.Controls.Add(Me.but_clear1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        ' Unlike Panelscroll1, whose position is not set here, this panel is shifted up 4 pixels
        ' like the title panels.
        Me.Panelscroll2.Location = New System.Drawing.Point(0, -4)
        Me.Panelscroll2.Size = New System.Drawing.Size(308, 176)
        'Paneloput
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(320, 34)
        'VScrollBar2
        Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
        ' Same position, range and size as VScrollBar1, so both tabs scroll over the same extent.
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)
        'Panel3
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Location = New System.Drawing.Point(0, 64)
        Me.Panel3.Size = New System.Drawing.Size(308, 2)
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(0, 94)
        Me.Panel1.Size = New System.Drawing.Size(308, 2)

        'Panelsave
        Me.Panelsave.BackColor = System.Drawing.Color.White
        ' Panelsave mirrors Panel_save on the first tab, with the same size, hidden state and
        ' child layout under different names.
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        Me.Panelsave.Visible = False
        'Panel18
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        'Label2
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Size = New System.Drawing.Size(250, 22)
        Me.Label2.Text = "File Name :"
        'TextBox3
        Me.TextBox3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox3.Text = ""
        'Buttonsave
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        'Buttoncancel
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        ' The "Options" item is added with no sub-items in this method.
        Me.MainMenu1.MenuItems.Add(Me.MenuItem5)

        Me.MenuItem5.Text = "Options"

        ' Client size matches the tab control so the form wraps it exactly, and the main menu is
        ' attached only after its item has been added.
        Me.ClientSize = New System.Drawing.Size(314, 189)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False

    End Sub

End Class

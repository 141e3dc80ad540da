' Lays out a two-tab resistor form entirely in code. The first tab has rows labelled Resistance,
' Total Series R and Total Parallel R, and the second has rows labelled R1, Total R and R2. Both
' tabs share one structure: a fixed header panel holding a gray multiline field, a vertical scroll
' bar, and a scrolling panel. That panel carries three label/text-box rows, a Calculate/Save/Clear
' button row, and a hidden white file-name panel with its own Save and Cancel buttons. Only
' frm4SPResistorLAND_DesignLR puts the tab control on the form and assigns the menu and client
' size, so it must run before the form is displayed.
Option Explicit On 
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

#Region " INITIALIZE Variables "
#End Region

#Region " FORM DESIGN "
    ''' <summary>
    ''' This method creates no controls. It only parents, sizes and captions existing control
    ''' fields, so every one of them must already be instantiated when it is called. Children are
    ''' attached to their containers before the containers are attached to the form.
    ''' </summary>
    Public Sub frm4SPResistorLAND_DesignLR()
        Me.TabControl1.Controls.Add(TabPage1)
        Me.TabControl1.Controls.Add(TabPage2)
        ' Index 0 makes the "SP Res" page the one showing when the form opens.
        TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)
        Me.TabPage1.Controls.Add(VScrollBar1)
        Me.TabPage1.Controls.Add(Paneliput)
        Me.TabPage1.Controls.Add(Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(306, 161)
        Me.TabPage1.Text = "SP Res"
        ' The three buttons are each 70 wide and start at x=40, 112 and 184. That leaves a 2-pixel
        ' gap (40+70=110, then 112), so widening one button means shifting the ones to its right.
        but_calc.Location = New System.Drawing.Point(40, 130)
        but_calc.Size = New System.Drawing.Size(70, 20)
        but_calc.Text = "Calculate"

        but_save.Location = New System.Drawing.Point(112, 130)
        but_save.Size = New System.Drawing.Size(70, 20)
        but_save.Text = "Save"

        but_clear.Location = New System.Drawing.Point(184, 130)
        but_clear.Size = New System.Drawing.Size(70, 20)
        but_clear.Text = "Clear"

        ' Value boxes share the column at x=190, while labels span x=2 to 172. Any label widened
        ' beyond 188 pixels would run under its text box.
        txtValues2.Location = New System.Drawing.Point(190, 104)
        txtValues2.Size = New System.Drawing.Size(112, 22)
        
        lblValues3.Location = New System.Drawing.Point(2, 104)
        lblValues3.Size = New System.Drawing.Size(170, 22)
        lblValues3.Text = "Total Parallel R (ohm)"
        lblValues3.TextAlign = System.Drawing.ContentAlignment.TopCenter

        txtValues1.Location = New System.Drawing.Point(190, 74)
        txtValues1.Size = New System.Drawing.Size(112, 22)
        
        txtValues0.Location = New System.Drawing.Point(190, 36)
        txtValues0.Size = New System.Drawing.Size(112, 22)

        ' Despite its name, Label1 is set up as a vertically scrolling multiline field capped at
        ' 30 characters. Its text is cleared so the header starts empty.
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(320, 30)
        Label1.Text = ""

        lblValues2.Location = New System.Drawing.Point(2, 74)
        lblValues2.Size = New System.Drawing.Size(170, 22)
        lblValues2.Text = "Total Series R (ohm)"
        lblValues2.TextAlign = System.Drawing.ContentAlignment.TopCenter

        lblValues1.Location = New System.Drawing.Point(2, 36)
        lblValues1.Size = New System.Drawing.Size(170, 22)
        lblValues1.Text = "Resistance (ohm)"
        lblValues1.TextAlign = System.Drawing.ContentAlignment.TopCenter

        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(704, 161)
        TabPage2.Text = "   R2"

        but_calc1.Location = New System.Drawing.Point(40, 130)
        but_calc1.Size = New System.Drawing.Size(70, 20)
        but_calc1.Text = "Calculate"

        but_save1.Location = New System.Drawing.Point(112, 130)
        but_save1.Size = New System.Drawing.Size(70, 20)
        but_save1.Text = "Save"

        but_clear1.Location = New System.Drawing.Point(184, 130)
        but_clear1.Size = New System.Drawing.Size(70, 20)
        but_clear1.Text = "Clear"

        txtValuesN2.Location = New System.Drawing.Point(190, 102)
        txtValuesN2.Size = New System.Drawing.Size(112, 22)

        txtValuesN1.Location = New System.Drawing.Point(190, 68)
        txtValuesN1.Size = New System.Drawing.Size(112, 22)

        txtValuesN0.Location = New System.Drawing.Point(190, 40)
        txtValuesN0.Size = New System.Drawing.Size(112, 22)


        lblValuesN3.Location = New System.Drawing.Point(2, 104)
        lblValuesN3.Size = New System.Drawing.Size(170, 20)
        lblValuesN3.Text = "R2 (ohm)"
        lblValuesN3.TextAlign = System.Drawing.ContentAlignment.TopCenter

        lblValuesN2.Location = New System.Drawing.Point(2, 68)
        lblValuesN2.Size = New System.Drawing.Size(172, 20)
        lblValuesN2.Text = "Total R (ohm)"
        lblValuesN2.TextAlign = System.Drawing.ContentAlignment.TopCenter

        lblValuesN1.Location = New System.Drawing.Point(2, 42)
        lblValuesN1.Size = New System.Drawing.Size(172, 20)
        lblValuesN1.Text = "R1 (ohm)"
        lblValuesN1.TextAlign = System.Drawing.ContentAlignment.TopCenter

        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(320, 30)
        lblTitle.Text = ""

        ' Everything added to Panelscroll1 moves as one block, so rows, buttons and the save
        ' overlay keep their relative positions when the panel is shifted.
        Panelscroll1.Controls.Add(Panel3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(txtValues2)
        Panelscroll1.Controls.Add(but_calc)
        Panelscroll1.Controls.Add(but_save)
        Panelscroll1.Controls.Add(but_clear)
        Panelscroll1.Controls.Add(Panel_save)
        Panelscroll1.Size = New System.Drawing.Size(308, 184)

        ' The save overlay covers the rows between y=36 and y=146. It stays hidden until some
        ' other code sets Visible, so on first display only the rows and buttons are seen.
        Panel_save.BackColor = System.Drawing.Color.White
        Panel_save.Controls.Add(Panel_18)
        Panel_save.Controls.Add(Label_2)
        Panel_save.Controls.Add(TextBox_3)
        Panel_save.Controls.Add(Button_save)
        Panel_save.Controls.Add(Button_cancel)
        Panel_save.Location = New System.Drawing.Point(24, 36)
        Panel_save.Size = New System.Drawing.Size(260, 110)
        Panel_save.Visible = False

        ' A 1-pixel-wide, 102-pixel-tall black strip along the overlay's left edge serves as a
        ' border line.
        Panel_18.BackColor = System.Drawing.Color.Black
        Panel_18.Location = New System.Drawing.Point(0, 2)
        Panel_18.Size = New System.Drawing.Size(1, 102)

        Label_2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label_2.ForeColor = System.Drawing.Color.Black
        Label_2.Location = New System.Drawing.Point(6, 6)
        Label_2.Size = New System.Drawing.Size(250, 22)
        Label_2.Text = "File Name :"

        TextBox_3.Location = New System.Drawing.Point(4, 36)
        TextBox_3.Size = New System.Drawing.Size(252, 22)
        TextBox_3.Text = ""

        Button_save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Button_save.Location = New System.Drawing.Point(22, 78)
        Button_save.Size = New System.Drawing.Size(70, 20)
        Button_save.Text = "Save"

        Button_cancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Button_cancel.Location = New System.Drawing.Point(154, 78)
        Button_cancel.Size = New System.Drawing.Size(70, 20)
        Button_cancel.Text = "Cancel"

        Paneliput.Controls.Add(Label1)
        ' The panel is placed at y=-4 with height 34, so its visible area on the page is y=0 to
        ' 30. Label1 sits at y=4 inside it, which lines the field up with the top of the page.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(320, 34)

        VScrollBar1.Location = New System.Drawing.Point(307, 29)
        ' With the default Minimum of 0, this bar's value ranges from 0 to 91.
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 136)
        ' The second tab mirrors the first, using the N-suffixed fields, Panel1 and Panelsave in
        ' place of the first tab's controls. Layout changes made to one tab usually need the same
        ' change on the other.
        Panelscroll2.Controls.Add(Panel1)
        Panelscroll2.Controls.Add(lblValuesN2)
        Panelscroll2.Controls.Add(txtValuesN1)
        Panelscroll2.Controls.Add(txtValuesN2)
        Panelscroll2.Controls.Add(txtValuesN0)
        Panelscroll2.Controls.Add(lblValuesN1)
        Panelscroll2.Controls.Add(lblValuesN3)
        Panelscroll2.Controls.Add(but_calc1)
        Panelscroll2.Controls.Add(but_save1)
        Panelscroll2.Controls.Add(but_clear1)
        Panelscroll2.Controls.Add(Panelsave)
        ' Panelscroll2 gets an explicit y=-4 offset, while Panelscroll1 keeps whatever Location it
        ' already has.
        Panelscroll2.Location = New System.Drawing.Point(0, -4)
        Panelscroll2.Size = New System.Drawing.Size(308, 176)
        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(320, 34)

        VScrollBar2.Location = New System.Drawing.Point(307, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 136)
        ' This 2-pixel black rule at y=64 separates the Resistance row (y=36) from the Total
        ' Series row (y=74). Moving those rows means moving this line too.
        Panel3.BackColor = System.Drawing.Color.Black
        Panel3.Location = New System.Drawing.Point(0, 64)
        Panel3.Size = New System.Drawing.Size(308, 2)
        ' This rule at y=94 divides the Total R row (y=68) from the R2 row (y=102).
        Panel1.BackColor = System.Drawing.Color.Black
        Panel1.Location = New System.Drawing.Point(0, 94)
        Panel1.Size = New System.Drawing.Size(308, 2)

        ' This overlay copies Panel_save's geometry, colors and fonts exactly. Keeping the two in
        ' step preserves an identical save dialog on both tabs.
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(24, 36)
        Panelsave.Size = New System.Drawing.Size(260, 110)
        Panelsave.Visible = False

        Panel18.BackColor = System.Drawing.Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)

        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(6, 6)
        Label2.Size = New System.Drawing.Size(250, 22)
        Label2.Text = "File Name :"

        TextBox3.Location = New System.Drawing.Point(4, 36)
        TextBox3.Size = New System.Drawing.Size(252, 22)
        TextBox3.Text = ""

        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(22, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"

        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        ' The client area is 314x189, two pixels taller than the 314x187 tab control. The tab
        ' control is added only at this point, after all its pages and children are configured,
        ' and the main menu is attached at the same time.
        Me.ClientSize = New System.Drawing.Size(314, 189)
        Me.Controls.Add(TabControl1)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False
    End Sub
#End Region

End Class

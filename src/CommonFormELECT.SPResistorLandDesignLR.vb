' Lays out a two-tab resistor screen on the form. The first tab, titled "SP Res", holds rows for a
' resistance, a total series R and a total parallel R. The second tab, titled "R2", holds rows for
' R1, a total R and R2. Each tab stacks a vertical scroll bar, a 34-pixel header panel and a
' content panel; each content panel carries Calculate, Save and Clear buttons plus a hidden
' file-name panel with its own Save and Cancel buttons. The routine only sets parenting,
' placement, size and text, and every control field it touches must already be constructed, since
' any field still Nothing raises a NullReferenceException.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The two tabs are built from parallel fields (but_calc and but_calc1, Panel_save and
    ''' Panelsave, Label_2 and Label2, TextBox_3 and TextBox3), so a layout change on one tab has to
    ''' be repeated by hand on the other.
    ''' </summary>
    Sub frm4SPResistorLAND_DesignLR()

        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' Index 0 makes "SP Res" the tab shown when the form opens.
        Me.TabControl1.SelectedIndex = 0
        ' The 314-pixel width matches the ClientSize width set at the end, so the tab control
        ' spans the full client width.
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)

        'Tab 1---------------------------------------------------------------------
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(306, 161)
        Me.TabPage1.Text = "SP Res"
        '------------------------------------ 
        ' but_calc
        '------------------------------------ 
        Me.but_calc.Location = New System.Drawing.Point(40, 130)
        Me.but_calc.Size = New System.Drawing.Size(70, 20)
        but_calc.Text = "Calculate"

        '------------------------------------ 
        ' but_save
        '------------------------------------ 
        Me.but_save.Location = New System.Drawing.Point(112, 130)
        Me.but_save.Size = New System.Drawing.Size(70, 20)
        but_save.Text = "Save"

        '------------------------------------ 
        ' but_clear
        '------------------------------------ 
        Me.but_clear.Location = New System.Drawing.Point(184, 130)
        Me.but_clear.Size = New System.Drawing.Size(70, 20)
        but_clear.Text = "Clear"




        '###########################
        '----- Set Text Boxes----------------
        Me.txtValues2.Location = New System.Drawing.Point(190, 104)
        Me.txtValues2.Size = New System.Drawing.Size(112, 22)

        Me.lblValues3.Location = New System.Drawing.Point(2, 104)
        Me.lblValues3.Size = New System.Drawing.Size(170, 22)

        lblValues3.Text = "Total Parallel R (ohm)"
        lblValues3.TextAlign = ContentAlignment.TopCenter

        '----- Set Text Boxes----------------
        Me.txtValues1.Location = New System.Drawing.Point(190, 74)
        Me.txtValues1.Size = New System.Drawing.Size(112, 22)

        '----- Set Text Boxes----------------
        Me.txtValues0.Location = New System.Drawing.Point(190, 36)
        Me.txtValues0.Size = New System.Drawing.Size(112, 22)

        ' MaxLength, Multiline and ScrollBars are set on this control, giving a grey 30-pixel
        ' header strip that limits typed input to 30 characters and starts empty.
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(320, 30)
        Me.Label1.Text = ""

        Me.lblValues2.Location = New System.Drawing.Point(2, 74)
        Me.lblValues2.Size = New System.Drawing.Size(170, 22)
        lblValues2.Text = "Total Series R (ohm)"
        lblValues2.TextAlign = ContentAlignment.TopCenter

        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(170, 22)
        lblValues1.Text = "Resistance (ohm)"
        lblValues1.TextAlign = ContentAlignment.TopCenter

        '---------------------------------------------------------------

        'tab2 ---------------------------------------------------------------

        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(704, 161)
        Me.TabPage2.Text = "   R2"

        'but_calc1---- 
        Me.but_calc1.Location = New System.Drawing.Point(40, 130)
        Me.but_calc1.Size = New System.Drawing.Size(70, 20)
        but_calc1.Text = "Calculate"

        'but_save1----
        Me.but_save1.Location = New System.Drawing.Point(112, 130)
        Me.but_save1.Size = New System.Drawing.Size(70, 20)
        but_save1.Text = "Save"

        'but_clear1---
        Me.but_clear1.Location = New System.Drawing.Point(184, 130)
        Me.but_clear1.Size = New System.Drawing.Size(70, 20)
        but_clear1.Text = "Clear"

        '###########################
        '-----------------------
        Me.txtValuesN2.Location = New System.Drawing.Point(190, 102)
        Me.txtValuesN2.Size = New System.Drawing.Size(112, 22)


        Me.txtValuesN1.Location = New System.Drawing.Point(190, 68)
        Me.txtValuesN1.Size = New System.Drawing.Size(112, 22)

        Me.txtValuesN0.Location = New System.Drawing.Point(190, 40)
        Me.txtValuesN0.Size = New System.Drawing.Size(112, 22)

        ' Labels on this tab are 20 pixels tall, against 22 on the first tab.
        Me.lblValuesN3.Location = New System.Drawing.Point(2, 104)
        Me.lblValuesN3.Size = New System.Drawing.Size(170, 20)
        lblValuesN3.Text = "R2 (ohm)"
        lblValuesN3.TextAlign = ContentAlignment.TopCenter

        Me.lblValuesN2.Location = New System.Drawing.Point(2, 68)
        Me.lblValuesN2.Size = New System.Drawing.Size(172, 20)
        lblValuesN2.Text = "Total R (ohm)"
        lblValuesN2.TextAlign = ContentAlignment.TopCenter

        Me.lblValuesN1.Location = New System.Drawing.Point(2, 42)
        Me.lblValuesN1.Size = New System.Drawing.Size(172, 20)
        lblValuesN1.Text = "R1 (ohm)"
        lblValuesN1.TextAlign = ContentAlignment.TopCenter
        '-----------------------------------

        '-----------------

        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        ' Set up the same way as Label1 on the first tab: grey, multiline, 30-character limit,
        ' empty at start.
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(320, 30)
        Me.lblTitle.Text = ""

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
        ' Panel_save is added after the buttons, and its Location is relative to Panelscroll1.
        Me.Panelscroll1.Controls.Add(Me.Panel_save)

        ' No Location is set for Panelscroll1, so it stays at its default origin; at 184 pixels
        ' tall it is deeper than the 161-pixel tab page.
        Me.Panelscroll1.Size = New System.Drawing.Size(308, 184)

        Me.Panel_save.BackColor = System.Drawing.Color.White

        Me.Panel_save.Controls.Add(Me.Panel_18)
        Me.Panel_save.Controls.Add(Me.Label_2)
        Me.Panel_save.Controls.Add(Me.TextBox_3)
        Me.Panel_save.Controls.Add(Me.Button_save)
        Me.Panel_save.Controls.Add(Me.Button_cancel)

        Me.Panel_save.Location = New System.Drawing.Point(24, 36)
        Me.Panel_save.Size = New System.Drawing.Size(260, 110)
        ' The file-name panel starts hidden and occupies x 24 to 284, y 36 to 146, overlapping the
        ' value rows and the buttons.
        Me.Panel_save.Visible = False

        ' A black strip 1 pixel wide and 102 pixels tall at the panel's left edge draws a border
        ' line.
        Me.Panel_18.BackColor = System.Drawing.Color.Black
        Me.Panel_18.Location = New System.Drawing.Point(0, 2)
        Me.Panel_18.Size = New System.Drawing.Size(1, 102)

        Me.Label_2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label_2.ForeColor = System.Drawing.Color.Black
        Me.Label_2.Location = New System.Drawing.Point(6, 6)
        Me.Label_2.Size = New System.Drawing.Size(250, 22)

        Me.Label_2.Text = "File Name :"

        ' The file-name box is emptied each time this layout runs.
        Me.TextBox_3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox_3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox_3.Text = ""

        Me.Button_save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' Save at x 22 and Cancel at x 154, each 70 wide, both fit inside the 260-pixel panel,
        ' with 62 pixels between them (92 to 154).
        Me.Button_save.Location = New System.Drawing.Point(22, 78)
        Me.Button_save.Size = New System.Drawing.Size(70, 20)
        Me.Button_save.Text = "Save"


        Me.Button_cancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button_cancel.Location = New System.Drawing.Point(154, 78)
        Me.Button_cancel.Size = New System.Drawing.Size(70, 20)
        Me.Button_cancel.Text = "Cancel"

        Me.Paneliput.Controls.Add(Me.Label1)
        ' The header panel sits at y -4 and is 34 tall, so its visible part covers y 0 to 30 of
        ' the tab, and Label1 at its y 4 shows flush with the tab's top edge.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(320, 34)

        ' The bar starts at y 29, just under the header, and its 136-pixel height ends at y 165.
        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)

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
        ' Unlike Panelscroll1, this panel is offset to y -4 and is 176 tall rather than 184.
        Me.Panelscroll2.Location = New System.Drawing.Point(0, -4)
        Me.Panelscroll2.Size = New System.Drawing.Size(308, 176)
        '
        'Paneloput
        '
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(320, 34)
        '
        'VScrollBar2
        '
        Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)
        '
        'Panel3

        Me.Panel3.BackColor = System.Drawing.Color.Black
        ' A 2-pixel black line at y 64 separates the Resistance row (y 36 to 58) from the series
        ' and parallel rows below it.
        Me.Panel3.Location = New System.Drawing.Point(0, 64)
        Me.Panel3.Size = New System.Drawing.Size(308, 2)

        Me.Panel1.BackColor = System.Drawing.Color.Black
        ' A 2-pixel black line at y 94 separates the R1 and Total R rows (y 40 to 90) from the R2
        ' row; with the panel's -4 offset it shows at y 90.
        Me.Panel1.Location = New System.Drawing.Point(0, 94)
        Me.Panel1.Size = New System.Drawing.Size(308, 2)

        ' The second tab's file-name panel is built the same way as Panel_save but from its own
        ' fields, so the two tabs never share a save panel.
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

        ' A client height of 189 leaves 2 pixels below the 187-pixel tab control.
        Me.ClientSize = New System.Drawing.Size(314, 189)
        ' The tab control is attached to the form only after all its children have been
        ' configured.
        Me.Controls.Add(Me.TabControl1)
        ' MainMenu1 becomes the form's menu bar, and MinimizeBox False removes the minimize box
        ' from the title bar.
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False

    End Sub

End Class

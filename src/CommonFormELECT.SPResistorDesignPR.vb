' Lays out, in code, a two-page tabbed calculator form for resistor values. Its one method fills
' each tab page with a header strip, a scroll bar and a scrolling panel of labels, text boxes and
' Calculate/Save/Clear buttons, plus a hidden file-name panel for saving. Page one takes one
' resistance and shows a total series and a total parallel value. Page two pairs R1 and a total R
' with an R2 result. Every control is a field of the class, so each field must already hold an
' instance before this runs, or the first property access on it throws.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only sets parent links, positions, sizes and captions; it wires no events. Each call adds
    ''' the tab control to the form again, so it is meant to run once per form instance.
    ''' </summary>
    Public Sub frm4SPResistor_DesignPR()


        ' Pages are added first so that setting SelectedIndex to 0 below has a page to select;
        ' with no pages the index would have nothing to point at.
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)

        TabControl1.SelectedIndex = 0
        ' The 240 by 268 size sets the frame in which both 232 by 242 pages are drawn.
        TabControl1.Size = New System.Drawing.Size(240, 268)

        '''''''- page 1 -''''''''''''''''''''''''''
        TabPage1.Controls.Add(VScrollBar1)
        ' Paneliput sits at y = -4 and its child at y = 4, so the child's top edge lands at y = 0
        ' on the page and the panel's top 4 pixels are clipped off.
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "SP Res"

        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        ' The scroll range runs from 0 to 91. The scroll bar is set up here but not linked to
        ' Panelscroll1; only a handler could move the panel from its value.
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 217)


        Paneliput.Controls.Add(Label1)
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)

        ' Label1 is given MaxLength, Multiline and ScrollBars, which belong to a text box, so its
        ' declared type must expose them. At 240 by 30 with a vertical bar, it shows a short
        ' header of at most 30 characters.
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""

        ' Rows are placed by coordinates, not by the order of these Add calls: the input row sits
        ' at y = 38, and the results sit at y = 94 and y = 124.
        Panelscroll1.Controls.Add(Panel3)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(lblValues2)

        Panelscroll1.Controls.Add(txtValues2)
        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(but_calc)
        Panelscroll1.Controls.Add(but_save)
        Panelscroll1.Controls.Add(but_clear)
        Panelscroll1.Controls.Add(Panel_save)
        Panelscroll1.Size = New System.Drawing.Size(228, 238)

        ' Panel_save is a file-name dialog drawn inside the page. It starts hidden and, once
        ' shown, covers x 9 to 225 and y 80 to 202, which spans both result rows and the button
        ' row at y = 186.
        Panel_save.BackColor = System.Drawing.Color.White
        Panel_save.Controls.Add(Panel_6)
        Panel_save.Controls.Add(Panel_18)

        Panel_save.Controls.Add(Label_2)
        Panel_save.Controls.Add(TextBox_3)
        Panel_save.Controls.Add(Button_save)
        Panel_save.Controls.Add(Button_cancel)
        Panel_save.Location = New System.Drawing.Point(9, 80)
        Panel_save.Size = New System.Drawing.Size(216, 122)
        Panel_save.Visible = False


        ' These two black strips act as thin border lines. Panel_6 has x = 258, which puts it
        ' beyond the 216-pixel width of its parent.
        Panel_6.BackColor = System.Drawing.Color.Black
        Panel_6.Location = New System.Drawing.Point(258, 0)
        Panel_6.Size = New System.Drawing.Size(2, 112)
        Panel_18.BackColor = System.Drawing.Color.Black
        Panel_18.Location = New System.Drawing.Point(0, 2)
        Panel_18.Size = New System.Drawing.Size(1, 102)




        ' The 12.0! and 9.0! literals are Single point sizes, the type Font expects.
        Label_2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label_2.ForeColor = System.Drawing.Color.Black
        Label_2.Location = New System.Drawing.Point(8, 6)
        Label_2.Size = New System.Drawing.Size(200, 22)
        Label_2.Text = "File Name :"
        TextBox_3.Location = New System.Drawing.Point(8, 36)
        TextBox_3.Size = New System.Drawing.Size(200, 22)
        TextBox_3.Text = ""
        Button_save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Button_save.Location = New System.Drawing.Point(32, 78)
        Button_save.Size = New System.Drawing.Size(70, 20)
        Button_save.Text = "Save"

        Button_cancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Button_cancel.Location = New System.Drawing.Point(112, 78)
        Button_cancel.Size = New System.Drawing.Size(70, 20)
        Button_cancel.Text = "Cancel"


        ' This 2-pixel black rule at y = 76 divides the resistance input above it from the two
        ' results below it.
        Panel3.BackColor = System.Drawing.Color.Black
        Panel3.Location = New System.Drawing.Point(0, 76)
        Panel3.Size = New System.Drawing.Size(228, 2)

        lblValues1.Location = New System.Drawing.Point(2, 38)
        lblValues1.Size = New System.Drawing.Size(124, 22)
        lblValues1.Text = "Resistance (ohm)"
        txtValues0.Location = New System.Drawing.Point(128, 38)
        txtValues0.Size = New System.Drawing.Size(98, 22)

        lblValues2.Location = New System.Drawing.Point(2, 94)
        lblValues2.Size = New System.Drawing.Size(124, 22)
        lblValues2.Text = "Total Series R (ohm)"
        ' Pairing goes by y position, not by the number in the name: txtValues2 at y = 124 sits
        ' beside lblValues3, "Total Parallel R", and txtValues1 at y = 94 sits beside lblValues2,
        ' "Total Series R". Code that reads or writes these boxes must keep that pairing.
        txtValues2.Location = New System.Drawing.Point(128, 124)
        txtValues2.Size = New System.Drawing.Size(98, 22)

        lblValues3.Location = New System.Drawing.Point(2, 124)
        lblValues3.Size = New System.Drawing.Size(124, 22)
        lblValues3.Text = "Total Parallel R (ohm)"
        txtValues1.Location = New System.Drawing.Point(128, 94)
        txtValues1.Size = New System.Drawing.Size(98, 22)

        ' The three buttons are 70 wide and start at x = 6, 78 and 150, leaving 2-pixel gaps. The
        ' last one ends at 220, inside the 228-wide panel.
        but_calc.Location = New System.Drawing.Point(6, 186)
        but_calc.Size = New System.Drawing.Size(70, 20)
        but_calc.Text = "Calculate"
        but_save.Location = New System.Drawing.Point(78, 186)
        but_save.Size = New System.Drawing.Size(70, 20)
        but_save.Text = "Save"
        but_clear.Location = New System.Drawing.Point(150, 186)
        but_clear.Size = New System.Drawing.Size(70, 20)
        but_clear.Text = "Clear"

        '''''''- page 2 -''''''''''''''''''''''''''
        TabPage2.Controls.Add(VScrollBar2)
        ' Page two repeats page one's structure, using its own scroll bar, header and save panel,
        ' so the two pages share no controls.
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(232, 242)
        ' The leading spaces pad the tab caption and are part of the text.
        TabPage2.Text = "   R2"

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

        ' On this page the boxes pair by y as well: txtValuesN0 at 44 goes with "R1", txtValuesN1
        ' at 76 with "Total R", and txtValuesN2 at 118 with "R2".
        Panelscroll2.Controls.Add(Panel1)
        Panelscroll2.Controls.Add(txtValuesN2)
        Panelscroll2.Controls.Add(txtValuesN1)
        Panelscroll2.Controls.Add(txtValuesN0)
        Panelscroll2.Controls.Add(lblValuesN3)
        Panelscroll2.Controls.Add(lblValuesN2)
        Panelscroll2.Controls.Add(lblValuesN1)
        Panelscroll2.Controls.Add(but_calc1)
        Panelscroll2.Controls.Add(but_save1)
        Panelscroll2.Controls.Add(but_clear1)
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(228, 238)


        ' At y = 106 this rule separates the two entries above it, R1 and Total R, from the R2
        ' result below it.
        Panel1.BackColor = System.Drawing.Color.Black
        Panel1.Location = New System.Drawing.Point(0, 106)
        Panel1.Size = New System.Drawing.Size(228, 2)

        but_calc1.Location = New System.Drawing.Point(6, 186)
        but_calc1.Size = New System.Drawing.Size(70, 20)
        but_calc1.Text = "Calculate"
        but_save1.Location = New System.Drawing.Point(78, 186)
        but_save1.Size = New System.Drawing.Size(70, 20)
        but_save1.Text = "Save"
        but_clear1.Location = New System.Drawing.Point(150, 186)
        but_clear1.Size = New System.Drawing.Size(70, 20)
        but_clear1.Text = "Clear"

        txtValuesN2.Location = New System.Drawing.Point(124, 118)
        txtValuesN2.Size = New System.Drawing.Size(100, 22)

        txtValuesN1.Location = New System.Drawing.Point(124, 76)
        txtValuesN1.Size = New System.Drawing.Size(100, 22)

        txtValuesN0.Location = New System.Drawing.Point(124, 44)
        txtValuesN0.Size = New System.Drawing.Size(100, 22)

        lblValuesN3.Location = New System.Drawing.Point(2, 120)
        lblValuesN3.Size = New System.Drawing.Size(116, 20)
        lblValuesN3.Text = "R2 (ohm)"

        lblValuesN2.Location = New System.Drawing.Point(2, 76)
        lblValuesN2.Size = New System.Drawing.Size(116, 20)
        lblValuesN2.Text = "Total R (ohm)"

        lblValuesN1.Location = New System.Drawing.Point(2, 46)
        lblValuesN1.Size = New System.Drawing.Size(116, 20)
        lblValuesN1.Text = "R1 (ohm)"

        ' Panelsave has the same geometry as Panel_save on page one, so both save panels open over
        ' the same region of their pages.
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
        Buttonsave.Location = New System.Drawing.Point(32, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"

        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        ' The tab control is added to the form only after both pages are fully built, so the form
        ' receives a finished control tree.
        Me.Controls.Add(TabControl1)
        ' Form.Menu takes a MainMenu, which is the older Windows Forms menu model, and turning off
        ' MinimizeBox removes the minimize button from the form.
        Me.Menu = MainMenu1
        Me.MinimizeBox = False
    End Sub

End Class

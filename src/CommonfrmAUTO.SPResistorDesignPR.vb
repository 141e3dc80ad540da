' Builds the layout of a two-page resistor form entirely in code and sets no event handlers or
' values. Each tab page gets a header field, a scroll bar and a scrolling panel holding labelled
' value boxes, a black divider, a row of Calculate, Save and Clear buttons, and a hidden file-name
' panel. The two pages are filled by parallel blocks of the same shape. The first page puts a
' Resistance box above its divider and series and parallel totals below it. The second puts R1 and
' Total R above and R2 below. The tab control joins the form only after both pages are complete.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    Public Sub frm4SPResistor_DesignPR()
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        ' The index is set only after both pages are added; index 0 must already exist in the
        ' collection, and it makes "SP Res" the page shown first.
        TabControl1.SelectedIndex = 0
        ' The 240-pixel width matches the header panels and header fields, so the header strip
        ' spans the full control.
        TabControl1.Size = New System.Drawing.Size(240, 268)

        ' Children are attached to their containers before being positioned, so every Location
        ' below is relative to the parent it was just added to, not to the form.
        TabPage1.Controls.Add(VScrollBar1)
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "SP Res"
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        ' The Minimum is left at the ScrollBar default of 0, so the range runs from 0 to 91.
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 217)
        Paneliput.Controls.Add(Label1)
        ' The negative offset combines with the header field's y of 4 so that the field's top
        ' lands at 0 on the page. The panel ends at -4 + 34 = 30, just above the scroll bar, which
        ' starts at 29.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)
        Label1.BackColor = System.Drawing.Color.Gainsboro
        Label1.Location = New System.Drawing.Point(0, 4)
        ' Despite its name, this control is set up as an editable 30-character multiline field
        ' with a vertical scroll bar.
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical

        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""

        ' Boxes and labels are paired by position, not by their numeric suffix. The Series box is
        ' txtValues1 and the Parallel box is txtValues2, lined up with lblValues2 and lblValues3
        ' respectively.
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
        Panel_save.BackColor = System.Drawing.Color.White
        Panel_save.Controls.Add(Panel_6)
        Panel_save.Controls.Add(Panel_18)
        Panel_save.Controls.Add(Label_2)
        Panel_save.Controls.Add(TextBox_3)
        Panel_save.Controls.Add(Button_save)
        Panel_save.Controls.Add(Button_cancel)
        ' The panel spans y 80 to 80 + 122 = 202. That covers the result rows at 94 and 124 and
        ' the button row at 186, so its area sits over them.
        Panel_save.Location = New System.Drawing.Point(9, 80)
        Panel_save.Size = New System.Drawing.Size(216, 122)
        ' The panel starts hidden, so the page first shows only the value boxes and buttons.
        Panel_save.Visible = False
        Panel_6.BackColor = System.Drawing.Color.Black
        Panel_6.Location = New System.Drawing.Point(258, 0)
        Panel_6.Size = New System.Drawing.Size(2, 112)
        Panel_18.BackColor = System.Drawing.Color.Black
        Panel_18.Location = New System.Drawing.Point(0, 2)
        ' This is a 1-pixel vertical line near the panel's left edge, running from y 2 to 104.
        Panel_18.Size = New System.Drawing.Size(1, 102)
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
        'Panel3
        Panel3.BackColor = System.Drawing.Color.Black
        ' This divider at y 76 to 78 separates the Resistance row at 38 from the result rows at 94
        ' and 124.
        Panel3.Location = New System.Drawing.Point(0, 76)
        Panel3.Size = New System.Drawing.Size(228, 2)
        'lblValues1
        lblValues1.Location = New System.Drawing.Point(2, 38)
        lblValues1.Size = New System.Drawing.Size(124, 22)
        lblValues1.Text = "Resistance (ohm)"

        ' Boxes start at x 128 and are 98 wide, reaching 226, just inside the 228-wide scrolling
        ' panel.
        txtValues0.Location = New System.Drawing.Point(128, 38)
        txtValues0.Size = New System.Drawing.Size(98, 22)


        lblValues2.Location = New System.Drawing.Point(2, 94)
        lblValues2.Size = New System.Drawing.Size(124, 22)
        lblValues2.Text = "Total Series R (ohm)"
        ' The Parallel total box sits at y 124 on the row of lblValues3, while lblValues2's row at
        ' 94 holds txtValues1. Moving a label means moving the box on its row, not the box with
        ' the same number.
        txtValues2.Location = New System.Drawing.Point(128, 124)
        txtValues2.Size = New System.Drawing.Size(98, 22)
        lblValues3.Location = New System.Drawing.Point(2, 124)
        lblValues3.Size = New System.Drawing.Size(124, 22)
        lblValues3.Text = "Total Parallel R (ohm)"


        txtValues1.Location = New System.Drawing.Point(128, 94)
        txtValues1.Size = New System.Drawing.Size(98, 22)

        'but_calc
        but_calc.Location = New System.Drawing.Point(6, 186)
        ' The three buttons are 70 wide at x 6, 78 and 150, leaving a 2-pixel gap between each
        ' pair.
        but_calc.Size = New System.Drawing.Size(70, 20)
        but_calc.Text = "Calculate"

        'but_save
        but_save.Location = New System.Drawing.Point(78, 186)
        but_save.Size = New System.Drawing.Size(70, 20)
        but_save.Text = "Save"

        'but_clear
        but_clear.Location = New System.Drawing.Point(150, 186)
        but_clear.Size = New System.Drawing.Size(70, 20)
        but_clear.Text = "Clear"


        ' The second page repeats the first page's structure with its own set of controls, so the
        ' two pages share no child instances.
        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(232, 242)
        ' The leading spaces in the caption widen the tab's text.
        TabPage2.Text = "   R2"

        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 217)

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

        ' Here too the suffix does not follow position. N0 is the R1 box at y 44, N1 is the Total
        ' R box at y 76, and N2 is the R2 box at y 118.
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
        'Panel1
        Panel1.BackColor = System.Drawing.Color.Black
        ' The divider sits at y 106, below the R1 and Total R rows and above the R2 row, so this
        ' page's divider falls lower than the first page's at 76.
        Panel1.Location = New System.Drawing.Point(0, 106)
        Panel1.Size = New System.Drawing.Size(228, 2)
        'but_calc1
        but_calc1.Location = New System.Drawing.Point(6, 186)
        but_calc1.Size = New System.Drawing.Size(70, 20)
        but_calc1.Text = "Calculate"
        'but_save1
        but_save1.Location = New System.Drawing.Point(78, 186)
        but_save1.Size = New System.Drawing.Size(70, 20)
        but_save1.Text = "Save"

        'but_clear1
        but_clear1.Location = New System.Drawing.Point(150, 186)
        but_clear1.Size = New System.Drawing.Size(70, 20)
        but_clear1.Text = "Clear"

        ' Labels on this page are 116 wide and boxes start at x 124 with a width of 100, a
        ' slightly different grid from the first page's 124 and 128.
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


        ' This panel uses the same geometry and captions as the first page's save panel, so a
        ' change to one usually needs the same change to the other.
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel6)
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(9, 80)
        Panelsave.Size = New System.Drawing.Size(216, 122)
        ' This panel is hidden at startup, like its counterpart on the first page.
        Panelsave.Visible = False
        'Panel6
        Panel6.BackColor = System.Drawing.Color.Black
        Panel6.Location = New System.Drawing.Point(258, 0)
        Panel6.Size = New System.Drawing.Size(2, 112)
        'Panel18
        Panel18.BackColor = System.Drawing.Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)
        'Label2
        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(8, 6)
        Label2.Size = New System.Drawing.Size(200, 22)
        Label2.Text = "File Name :"
        'TextBox3
        TextBox3.Location = New System.Drawing.Point(8, 36)
        TextBox3.Size = New System.Drawing.Size(200, 22)
        TextBox3.Text = ""
        'Buttonsave
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(32, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        'Buttoncancel
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        ' The tab control is attached only after both pages are fully built, so the form receives
        ' the finished control tree in one step.
        Me.Controls.Add(Me.TabControl1)
        ' The menu is a form property here, not a child control, so it sits outside the tab
        ' control's 240 by 268 area.
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False

    End Sub


End Class

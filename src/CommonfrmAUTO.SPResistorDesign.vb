' Lays out a two-tab resistor calculator screen in code. It places controls that already exist
' into their parent containers and sets their positions, sizes and captions. The first tab gets a
' resistance entry box, series and parallel result boxes, and a Calculate/Save/Clear button row.
' The second tab gets R1, Total R and R2 boxes with the same button row. Each tab also gets a
' header text box, a vertical scroll bar and a hidden file-name panel with Save and Cancel. Every
' control field must hold an instance before frm4SPResistor_Design runs, because the first use of
' a field that is Nothing throws NullReferenceException.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region
    Public Sub frm4SPResistor_Design()
        ' 
        'Building up the form and Structuring of the form
        ' 
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' The pages are added first so that index 0 refers to TabPage1, which makes the first tab
        ' the one shown when the form opens.
        Me.TabControl1.SelectedIndex = 0
        ' The tab control is 240 by 268, and each page sits inside it at (4,4) with a size of 232
        ' by 242.
        Me.TabControl1.Size = New System.Drawing.Size(240, 268)
        '----------TabPage1---------------
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        ' The header panel goes onto the page before the body panel, and the scroll bar is added
        ' before both.
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 242)
        Me.TabPage1.Text = "SP Res"
        ' The bar spans page y 29 to 246 (29 + 217), starting one pixel above where the header
        ' text box ends at y 30.
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        ' With Minimum left at its default of 0, this gives a scroll range of 0 to 91.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 217)
        Me.Paneliput.Controls.Add(Me.Label1)
        ' The header panel starts at y -4 and its text box sits at y 4 inside it, so the text box
        ' lands at page y 0 (-4 + 4). The panel's top 4 pixels fall outside the page.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' Typing is limited to 30 characters. Multiline with a vertical scroll bar lets wrapped
        ' text scroll inside the 30-pixel height.
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""
        Me.Panelscroll1.Controls.Add(Me.Panel3)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.but_calc)
        Me.Panelscroll1.Controls.Add(Me.but_save)
        Me.Panelscroll1.Controls.Add(Me.but_clear)
        Me.Panelscroll1.Controls.Add(Me.Panel_save)
        ' The body panel is 228 by 238, which fits inside the 232 by 242 page.
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 238)
        Me.Panel_save.BackColor = System.Drawing.Color.White
        Me.Panel_save.Controls.Add(Me.Panel_6)
        Me.Panel_save.Controls.Add(Me.Panel_18)
        Me.Panel_save.Controls.Add(Me.Label_2)
        Me.Panel_save.Controls.Add(Me.TextBox_3)
        Me.Panel_save.Controls.Add(Me.Button_save)
        Me.Panel_save.Controls.Add(Me.Button_cancel)
        ' The save panel covers body y 80 to 202 (80 + 122), over the result rows and most of the
        ' button row at y 186. It starts with Visible set to False, so the form opens without it.
        Me.Panel_save.Location = New System.Drawing.Point(9, 80)
        Me.Panel_save.Size = New System.Drawing.Size(216, 122)
        Me.Panel_save.Visible = False
        Me.Panel_6.BackColor = System.Drawing.Color.Black
        Me.Panel_6.Location = New System.Drawing.Point(258, 0)
        Me.Panel_6.Size = New System.Drawing.Size(2, 112)
        Me.Panel_18.BackColor = System.Drawing.Color.Black
        ' This is a 1-pixel black line down the left edge of the save panel, running from y 2 to
        ' 104.
        Me.Panel_18.Location = New System.Drawing.Point(0, 2)
        Me.Panel_18.Size = New System.Drawing.Size(1, 102)
        ' The 12.0! literal is a Single, the type the Font constructor takes for the em size.
        Me.Label_2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label_2.ForeColor = System.Drawing.Color.Black
        Me.Label_2.Location = New System.Drawing.Point(8, 6)
        Me.Label_2.Size = New System.Drawing.Size(200, 22)
        Me.Label_2.Text = "File Name :"
        Me.TextBox_3.Location = New System.Drawing.Point(8, 36)
        Me.TextBox_3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox_3.Text = ""
        Me.Button_save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' Save spans x 32 to 102 and Cancel spans x 112 to 182, leaving 32 and 34 pixels of margin
        ' in the 216-wide panel.
        Me.Button_save.Location = New System.Drawing.Point(32, 78)
        Me.Button_save.Size = New System.Drawing.Size(70, 20)
        Me.Button_save.Text = "Save"
        Me.Button_cancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button_cancel.Location = New System.Drawing.Point(112, 78)
        Me.Button_cancel.Size = New System.Drawing.Size(70, 20)
        Me.Button_cancel.Text = "Cancel"
        Me.Panel3.BackColor = System.Drawing.Color.Black
        ' This 2-pixel black rule at y 76 separates the resistance entry row at y 38 from the
        ' series and parallel rows at y 94 and 124.
        Me.Panel3.Location = New System.Drawing.Point(0, 76)
        Me.Panel3.Size = New System.Drawing.Size(228, 2)
        ' Each row pairs a label at x 2 to 126 with a box at x 128 to 226, so both fit within the
        ' 228-wide body panel.
        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        Me.lblValues1.Size = New System.Drawing.Size(124, 22)
        Me.lblValues1.Text = "Resistance (ohm)"
        Me.txtValues0.Location = New System.Drawing.Point(128, 38)
        Me.txtValues0.Size = New System.Drawing.Size(98, 22)
        Me.txtValues0.Text = ""
        Me.lblValues2.Location = New System.Drawing.Point(2, 94)
        Me.lblValues2.Size = New System.Drawing.Size(124, 22)
        Me.lblValues2.Text = "Total Series R (ohm)"
        Me.txtValues1.Location = New System.Drawing.Point(128, 94)
        Me.txtValues1.Size = New System.Drawing.Size(98, 22)
        Me.txtValues1.Text = ""
        Me.lblValues3.Location = New System.Drawing.Point(2, 124)
        Me.lblValues3.Size = New System.Drawing.Size(124, 22)
        Me.lblValues3.Text = "Total Parallel R (ohm)"
        Me.txtValues2.Location = New System.Drawing.Point(128, 124)
        Me.txtValues2.Size = New System.Drawing.Size(98, 22)
        Me.txtValues2.Text = ""
        ' The three buttons sit at x 6, 78 and 150 and are each 70 wide, which leaves 2-pixel
        ' gaps. The last button ends at x 220.
        Me.but_calc.Location = New System.Drawing.Point(6, 186)
        Me.but_calc.Size = New System.Drawing.Size(70, 20)
        Me.but_calc.Text = "Calculate"
        Me.but_save.Location = New System.Drawing.Point(78, 186)
        Me.but_save.Size = New System.Drawing.Size(70, 20)
        Me.but_save.Text = "Save"
        Me.but_clear.Location = New System.Drawing.Point(150, 186)
        Me.but_clear.Size = New System.Drawing.Size(70, 20)
        Me.but_clear.Text = "Clear"
        '------------TabPage2---------------
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        ' The second tab repeats the first tab's structure of scroll bar, header panel and body
        ' panel, using its own separate controls.
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 242)
        ' The leading spaces pad the short caption inside the tab header.
        Me.TabPage2.Text = "   R2"
        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        ' The scroll range is the same as on the first tab, 0 to 91.
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 217)
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""
        Me.Panelscroll2.Controls.Add(Me.Panel1)
        Me.Panelscroll2.Controls.Add(Me.txtValuesN2)
        Me.Panelscroll2.Controls.Add(Me.txtValuesN1)
        Me.Panelscroll2.Controls.Add(Me.txtValuesN0)
        Me.Panelscroll2.Controls.Add(Me.lblValuesN3)
        Me.Panelscroll2.Controls.Add(Me.lblValuesN2)
        Me.Panelscroll2.Controls.Add(Me.lblValuesN1)
        Me.Panelscroll2.Controls.Add(Me.but_calc1)
        Me.Panelscroll2.Controls.Add(Me.but_save1)
        Me.Panelscroll2.Controls.Add(Me.but_clear1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 238)
        Me.Panel1.BackColor = System.Drawing.Color.Black
        ' This rule at y 106 divides the rows at y 44 (R1) and y 76 (Total R) from the R2 row at y
        ' 118.
        Me.Panel1.Location = New System.Drawing.Point(0, 106)
        Me.Panel1.Size = New System.Drawing.Size(228, 2)
        Me.but_calc1.Location = New System.Drawing.Point(6, 186)
        Me.but_calc1.Size = New System.Drawing.Size(70, 20)
        Me.but_calc1.Text = "Calculate"
        Me.but_save1.Location = New System.Drawing.Point(78, 186)
        Me.but_save1.Size = New System.Drawing.Size(70, 20)
        Me.but_save1.Text = "Save"
        Me.but_clear1.Location = New System.Drawing.Point(150, 186)
        Me.but_clear1.Size = New System.Drawing.Size(70, 20)
        Me.but_clear1.Text = "Clear"
        ' The second tab's boxes sit at x 124 and are 100 wide, and its labels are 116 wide. Both
        ' differ from the first tab's columns, so changing one tab does not line up the other.
        Me.txtValuesN2.Location = New System.Drawing.Point(124, 118)
        Me.txtValuesN2.Size = New System.Drawing.Size(100, 22)
        Me.txtValuesN2.Text = ""
        Me.txtValuesN1.Location = New System.Drawing.Point(124, 76)
        Me.txtValuesN1.Size = New System.Drawing.Size(100, 22)
        Me.txtValuesN1.Text = ""
        Me.txtValuesN0.Location = New System.Drawing.Point(124, 44)
        Me.txtValuesN0.Size = New System.Drawing.Size(100, 22)
        Me.txtValuesN0.Text = ""
        Me.lblValuesN3.Location = New System.Drawing.Point(2, 120)
        Me.lblValuesN3.Size = New System.Drawing.Size(116, 20)
        Me.lblValuesN3.Text = "R2 (ohm)"
        Me.lblValuesN2.Location = New System.Drawing.Point(2, 76)
        Me.lblValuesN2.Size = New System.Drawing.Size(116, 20)
        Me.lblValuesN2.Text = "Total R (ohm)"
        Me.lblValuesN1.Location = New System.Drawing.Point(2, 46)
        Me.lblValuesN1.Size = New System.Drawing.Size(116, 20)
        Me.lblValuesN1.Text = "R1 (ohm)"
        ' This panel has the same geometry and starting hidden state as the first tab's save
        ' panel, but uses its own controls, so each tab's save panel is shown and hidden on its
        ' own.
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel6)
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(9, 80)
        Me.Panelsave.Size = New System.Drawing.Size(216, 122)
        Me.Panelsave.Visible = False
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(258, 0)
        Me.Panel6.Size = New System.Drawing.Size(2, 112)
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        ' The font and layout match Label_2 on the first tab, so both save panels look alike.
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(200, 22)
        Me.Label2.Text = "File Name :"
        Me.TextBox3.Location = New System.Drawing.Point(8, 36)
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.Text = ""
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(32, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"
        ' 
        ' MainMenu1 
        ' 
        Me.MainMenu1.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem5.Text = "Options"
        ' The tab control is put on the form only after both pages are filled, which makes it the
        ' form's only top-level control added here.
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        ' Setting MinimizeBox to False removes the minimize button from the form's caption bar.
        Me.MinimizeBox = False
    End Sub
End Class

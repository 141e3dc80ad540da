' Lays out a two-tab resistor calculator form by attaching each control to its parent and setting
' its position, size and text. The first tab takes a resistance and shows series and parallel
' totals, and the second pairs R1 and R2 inputs with a total field. Both tabs follow the same
' scheme: a vertical scroll bar, a header panel holding a 30-character multiline box, and a scroll
' panel. The scroll panel holds the fields, a Calculate/Save/Clear button row and a hidden
' file-name panel. Every control referenced must already exist before the layout method runs,
' since each line dereferences a field of the form.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' The method only sets properties, builds the parent-child tree and attaches the menu; it
    ''' subscribes to no events. Order inside each container matters, because in Windows Forms a
    ''' control added earlier is drawn in front of one added later.
    ''' </summary>
    Public Sub frm4SPResistor_Design()


        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' This is set after both pages are added, so index 0 refers to TabPage1 and the form opens
        ' on the resistance tab.
        Me.TabControl1.SelectedIndex = 0
        ' No Location is set, so the tab control stays at the form's default origin of (0,0).
        Me.TabControl1.Size = New System.Drawing.Size(240, 268)
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        ' Paneliput is added before Panelscroll1, so it is drawn in front of it. Panelscroll1 gets
        ' no Location and starts at (0,0), with its top strip covered by the header; that is why
        ' the first field starts at y 38.
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 242)
        Me.TabPage1.Text = "SP Res"

        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 217)

        Me.Paneliput.Controls.Add(Me.Label1)
        ' The -4 offset plus Label1's y of 4 places the box flush with the page top. The box spans
        ' page y 0 to 30, and the panel, 34 high from -4, also ends at y 30.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' Set up as a multiline box with a vertical scroll bar that accepts at most 30 characters
        ' and starts empty; lblTitle on the second tab is set up the same way.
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
        ' Added last, Panel_save sits behind the fields and buttons it overlaps within
        ' Panelscroll1.
        Me.Panelscroll1.Controls.Add(Me.Panel_save)
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 238)

        Me.Panel_save.BackColor = System.Drawing.Color.White
        Me.Panel_save.Controls.Add(Me.Panel_6)
        Me.Panel_save.Controls.Add(Me.Panel_18)
        Me.Panel_save.Controls.Add(Me.Label_2)
        Me.Panel_save.Controls.Add(Me.TextBox_3)
        Me.Panel_save.Controls.Add(Me.Button_save)
        Me.Panel_save.Controls.Add(Me.Button_cancel)
        ' At (9,80) and 216 by 122, the panel spans y 80 to 202, over the result rows at 94 and
        ' 124 and the button row at 186. It starts hidden.
        Me.Panel_save.Location = New System.Drawing.Point(9, 80)
        Me.Panel_save.Size = New System.Drawing.Size(216, 122)
        Me.Panel_save.Visible = False

        Me.Panel_6.BackColor = System.Drawing.Color.Black
        Me.Panel_6.Location = New System.Drawing.Point(258, 0)
        Me.Panel_6.Size = New System.Drawing.Size(2, 112)

        Me.Panel_18.BackColor = System.Drawing.Color.Black
        Me.Panel_18.Location = New System.Drawing.Point(0, 2)
        Me.Panel_18.Size = New System.Drawing.Size(1, 102)

        ' 12.0! is a Single literal. This label uses 12-point Tahoma, while the Save and Cancel
        ' buttons in the same panel use 9-point bold.
        Me.Label_2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label_2.ForeColor = System.Drawing.Color.Black
        Me.Label_2.Location = New System.Drawing.Point(8, 6)
        Me.Label_2.Size = New System.Drawing.Size(200, 22)
        Me.Label_2.Text = "File Name :"

        Me.TextBox_3.Location = New System.Drawing.Point(8, 36)
        Me.TextBox_3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox_3.Text = ""

        Me.Button_save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button_save.Location = New System.Drawing.Point(32, 78)
        Me.Button_save.Size = New System.Drawing.Size(70, 20)
        Me.Button_save.Text = "Save"

        Me.Button_cancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button_cancel.Location = New System.Drawing.Point(112, 78)
        Me.Button_cancel.Size = New System.Drawing.Size(70, 20)
        Me.Button_cancel.Text = "Cancel"

        Me.Panel3.BackColor = System.Drawing.Color.Black
        ' This 2-pixel black strip across the full 228 width at y 76 separates the input row (y 38
        ' to 60) from the result rows, which start at y 94.
        Me.Panel3.Location = New System.Drawing.Point(0, 76)
        Me.Panel3.Size = New System.Drawing.Size(228, 2)

        ' Labels and text boxes pair by matching y, not by name suffix: txtValues0 sits with
        ' lblValues1, txtValues1 with lblValues2, and txtValues2 with lblValues3.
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

        ' The three buttons are 70 wide at x 6, 78 and 150, leaving 2-pixel gaps and ending at x
        ' 220, inside the 228-wide panel. The second tab repeats this row exactly.
        Me.but_calc.Location = New System.Drawing.Point(6, 186)
        Me.but_calc.Size = New System.Drawing.Size(70, 20)
        Me.but_calc.Text = "Calculate"

        Me.but_save.Location = New System.Drawing.Point(78, 186)
        Me.but_save.Size = New System.Drawing.Size(70, 20)
        Me.but_save.Text = "Save"

        Me.but_clear.Location = New System.Drawing.Point(150, 186)
        Me.but_clear.Size = New System.Drawing.Size(70, 20)
        Me.but_clear.Text = "Clear"

        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 242)
        Me.TabPage2.Text = "   R2"

        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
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

        ' This mirrors the first tab's scroll panel. The separator added first here sits at y 106
        ' because the second tab has two rows above it instead of one.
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

        ' Pairing is again by y: txtValuesN0 at 44 goes with the R1 label, txtValuesN1 at 76 with
        ' Total R, and txtValuesN2 at 118 with the R2 label below the separator. Labels sit 2
        ' pixels lower than their boxes, except for Total R.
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

        ' This panel copies Panel_save's geometry and contents control for control, so a layout
        ' change to one save panel has to be repeated on the other to keep the tabs alike.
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

        ' MenuItem5 is the only item added to the main menu. The menu shows on the form only once
        ' it is assigned to Me.Menu below.
        Me.MainMenu1.MenuItems.Add(Me.MenuItem5)

        Me.MenuItem5.Text = "Options"

        Me.Controls.Add(Me.TabControl1)
        Me.Menu = MainMenu1
        ' Setting MinimizeBox to False removes the minimize button from the form's title bar.
        Me.MinimizeBox = False

    End Sub

#End Region

End Class

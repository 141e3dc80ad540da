' Lays out an already-instantiated two-tab resistor calculator screen by setting positions, sizes,
' captions and parent containers of form fields, without creating any control. Each tab page gets
' a fixed header panel at the top, a vertical scroll bar on the right and a scroll panel that
' groups the labels, three value boxes and a Calculate/Save/Clear button row. Each scroll panel
' also holds a hidden file-name panel with its own Save and Cancel buttons. Every field must
' already hold an instance before the method runs, or the first dereference throws a
' NullReferenceException.
Option Strict Off
Option Explicit On
Partial Public Class CommonFormELECT
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Works only through Me's fields and returns nothing; the menu and client size set at the end
    ''' depend on the tab control and menu fields built up above.
    ''' </summary>
    Public Sub frm4SPResistorSQR_Design()

        ' The pages are added in this order, so index 0 is TabPage1 and selecting it opens the
        ' screen on the "SP Res" page.
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(234, 188)
        ' The header panel, scroll bar and scroll panel sit directly on the page; all other
        ' page-one inputs are parented below through Panelscroll1.
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(676, 162)
        Me.TabPage1.Text = "SP Res"
        ' The three buttons share the row at y 136 and are 70 wide with a 2-pixel gap: x 6, 78 and
        ' 150, so the last ends at 220, inside the 228-wide scroll panel.
        Me.but_calc.Location = New System.Drawing.Point(6, 136)
        Me.but_calc.Size = New System.Drawing.Size(70, 20)
        Me.but_calc.Text = "Calculate"
        Me.but_save.Location = New System.Drawing.Point(78, 136)
        Me.but_save.Size = New System.Drawing.Size(70, 20)
        Me.but_save.Text = "Save"
        Me.but_clear.Location = New System.Drawing.Point(150, 136)
        Me.but_clear.Size = New System.Drawing.Size(70, 20)
        Me.but_clear.Text = "Clear"
        ' Page one uses rows at y 40, 78 and 108; labels span x 2 to 128 and value boxes start at
        ' x 130, leaving a 2-pixel gap.
        Me.txtValues2.Location = New System.Drawing.Point(130, 108)
        Me.txtValues2.Size = New System.Drawing.Size(94, 22)
        Me.txtValues2.Text = ""
        Me.lblValues3.Location = New System.Drawing.Point(2, 108)
        Me.lblValues3.Size = New System.Drawing.Size(126, 22)
        Me.lblValues3.Text = "Total Parallel R (ohm)"
        Me.txtValues1.Location = New System.Drawing.Point(130, 78)
        Me.txtValues1.Size = New System.Drawing.Size(94, 22)
        Me.txtValues1.Text = ""
        Me.txtValues0.Location = New System.Drawing.Point(130, 40)
        Me.txtValues0.Size = New System.Drawing.Size(94, 22)
        Me.txtValues0.Text = ""
        ' Label1 takes MaxLength, Multiline and ScrollBars, so it is a text-box-like control used
        ' as a gray header of at most 30 characters, 240 by 30.
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""
        Me.lblValues2.Location = New System.Drawing.Point(2, 78)
        Me.lblValues2.Size = New System.Drawing.Size(126, 22)
        Me.lblValues2.Text = "Total Series R (ohm)"
        Me.lblValues1.Location = New System.Drawing.Point(2, 40)
        Me.lblValues1.Size = New System.Drawing.Size(126, 22)
        Me.lblValues1.Text = "Resistance (ohm)"
        ' The second page repeats page one's structure: scroll bar, header panel and scroll panel
        ' added directly to the page.
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(226, 162)
        Me.TabPage2.Text = "   R2"
        Me.but_calc1.Location = New System.Drawing.Point(6, 136)
        Me.but_calc1.Size = New System.Drawing.Size(70, 20)
        Me.but_calc1.Text = "Calculate"
        Me.but_save1.Location = New System.Drawing.Point(78, 136)
        Me.but_save1.Size = New System.Drawing.Size(70, 20)
        Me.but_save1.Text = "Save"
        Me.but_clear1.Location = New System.Drawing.Point(150, 136)
        Me.but_clear1.Size = New System.Drawing.Size(70, 20)
        Me.but_clear1.Text = "Clear"
        ' Only the locations of the N value boxes are set, so they keep whatever size they already
        ' had; their rows at y 36, 68 and 102 sit within 2 pixels of the matching labels.
        Me.txtValuesN2.Location = New System.Drawing.Point(122, 102)
        Me.txtValuesN2.Text = ""
        Me.txtValuesN1.Location = New System.Drawing.Point(122, 68)
        Me.txtValuesN1.Text = ""
        Me.txtValuesN0.Location = New System.Drawing.Point(122, 36)
        Me.txtValuesN0.Text = ""
        Me.lblValuesN3.Location = New System.Drawing.Point(2, 104)
        Me.lblValuesN3.Size = New System.Drawing.Size(116, 20)
        Me.lblValuesN3.Text = "R2 (ohm)"
        Me.lblValuesN2.Location = New System.Drawing.Point(2, 68)
        Me.lblValuesN2.Size = New System.Drawing.Size(116, 20)
        Me.lblValuesN2.Text = "Total R (ohm)"
        Me.lblValuesN1.Location = New System.Drawing.Point(2, 38)
        Me.lblValuesN1.Size = New System.Drawing.Size(116, 20)
        Me.lblValuesN1.Text = "R1 (ohm)"
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""
        ' Parenting every page-one input to Panelscroll1 means a change to this panel's position
        ' moves the whole group at once, while the header panel stays fixed.
        Me.Panelscroll1.Controls.Add(Me.Panel3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.but_calc)
        Me.Panelscroll1.Controls.Add(Me.but_save)
        Me.Panelscroll1.Controls.Add(Me.but_clear)
        ' Panel_save joins the same scroll panel, so it moves with the inputs it overlays.
        Me.Panelscroll1.Controls.Add(Me.Panel_save)
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 172)
        Me.Panel_save.BackColor = System.Drawing.Color.White
        Me.Panel_save.Controls.Add(Me.Panel_18)
        Me.Panel_save.Controls.Add(Me.Label_2)
        Me.Panel_save.Controls.Add(Me.TextBox_3)
        Me.Panel_save.Controls.Add(Me.Button_save)
        Me.Panel_save.Controls.Add(Me.Button_cancel)
        ' Placed at (11, 58) and 202 by 86, the save panel covers y 58 to 144 of the scroll panel,
        ' over the lower rows and the button row, and stays hidden until made visible.
        Me.Panel_save.Location = New System.Drawing.Point(11, 58)
        Me.Panel_save.Size = New System.Drawing.Size(202, 86)
        Me.Panel_save.Visible = False
        ' A 1-pixel black strip at the left edge; starting at y 2 inside an 86-high parent, only
        ' its top 84 pixels show.
        Me.Panel_18.BackColor = System.Drawing.Color.Black
        Me.Panel_18.Location = New System.Drawing.Point(0, 2)
        Me.Panel_18.Size = New System.Drawing.Size(1, 102)
        Me.Label_2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label_2.ForeColor = System.Drawing.Color.Black
        Me.Label_2.Location = New System.Drawing.Point(8, 6)
        Me.Label_2.Size = New System.Drawing.Size(186, 22)
        Me.Label_2.Text = "File Name :"
        Me.TextBox_3.Location = New System.Drawing.Point(6, 32)
        Me.TextBox_3.Size = New System.Drawing.Size(188, 22)
        Me.TextBox_3.Text = ""
        Me.Button_save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button_save.Location = New System.Drawing.Point(24, 60)
        Me.Button_save.Size = New System.Drawing.Size(70, 20)
        Me.Button_save.Text = "Save"
        Me.Button_cancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button_cancel.Location = New System.Drawing.Point(104, 60)
        Me.Button_cancel.Size = New System.Drawing.Size(70, 20)
        Me.Button_cancel.Text = "Cancel"
        Me.Paneliput.Controls.Add(Me.Label1)
        ' The panel sits at y -4 and Label1 at y 4 inside it, so the header appears at y 0 on the
        ' page; the panel's 34-pixel height ends it at y 30, next to the scroll bar that starts at
        ' y 29.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        ' With the default Minimum of 0 and LargeChange of 10, user scrolling reaches at most 91 -
        ' 10 + 1 = 82.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 135)
        ' Page two's scroll panel parents its divider, buttons, value boxes, labels and hidden
        ' save panel in the same way as Panelscroll1.
        Me.Panelscroll2.Controls.Add(Me.Panel1)
        Me.Panelscroll2.Controls.Add(Me.but_clear1)
        Me.Panelscroll2.Controls.Add(Me.but_calc1)
        Me.Panelscroll2.Controls.Add(Me.but_save1)
        Me.Panelscroll2.Controls.Add(Me.txtValuesN2)
        Me.Panelscroll2.Controls.Add(Me.txtValuesN1)
        Me.Panelscroll2.Controls.Add(Me.txtValuesN0)
        Me.Panelscroll2.Controls.Add(Me.lblValuesN3)
        Me.Panelscroll2.Controls.Add(Me.lblValuesN2)
        Me.Panelscroll2.Controls.Add(Me.lblValuesN1)
        ' Panelsave mirrors Panel_save exactly in position, size and children, and starts hidden
        ' as well.
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 174)
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)
        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 135)
        ' A 2-pixel full-width strip at y 68, between the first and second input rows of page one.
        Me.Panel3.Location = New System.Drawing.Point(0, 68)
        Me.Panel3.Size = New System.Drawing.Size(228, 2)
        ' Page two's divider sits lower, at y 94, between the "Total R" row and the "R2" row.
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(0, 94)
        Me.Panel1.Size = New System.Drawing.Size(228, 2)
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(11, 58)
        Me.Panelsave.Size = New System.Drawing.Size(202, 86)
        Me.Panelsave.Visible = False
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(186, 22)
        Me.Label2.Text = "File Name :"
        Me.TextBox3.Location = New System.Drawing.Point(6, 32)
        Me.TextBox3.Size = New System.Drawing.Size(188, 22)
        Me.TextBox3.Text = ""
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(24, 60)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(104, 60)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"
        ' The only menu entry added here is "Options"; its subitems, if any, are not set in this
        ' method.
        Me.MainMenu1.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem5.Text = "Options"
        ' The 234-wide client area matches the tab control's width, and its height leaves 3 pixels
        ' below the 188-high tab control.
        Me.ClientSize = New System.Drawing.Size(234, 191)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False

    End Sub
#Region "Windows Form Designer generated code "
#End Region 
End Class

' Lays out a two-tab form, one tab of input fields and one of output fields, for a wire pulling
' tension calculation, entirely in code. The single method creates no controls: it parents
' controls that already exist into the tab control, its tab pages and panels, then sets their
' positions, sizes and captions. On each page a caption pairs with the field that shares its
' vertical position, not with the one whose index matches. The save panel on the output page
' starts hidden. After the form's own size, menu and tab control are set, the method hands off to
' frm4WireTensionfill.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

 

    ''' <summary>
    ''' Every control field used here must already be instantiated before this runs, because it only
    ''' sets properties and calls Controls.Add; any field that is still Nothing raises a
    ''' NullReferenceException partway through, leaving the layout half built.
    ''' </summary>
    Public Sub frm4WireTensionSQR_Design()
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' TabPage1 is added first, so index 0 makes the form open on the "Input" tab.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(234, 188)

        ' Paneliput holds a title strip, and Panelscroll1 holds the caption and field rows under
        ' it.
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(226, 162)
        Me.TabPage1.Text = "Input"

        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 135)

        Me.Paneliput.Controls.Add(Me.Label1)
        ' The panel is placed at y -4 and Label1 at y 4 inside it, so Label1's top sits at page y
        ' 0 and its 30-pixel height ends at page y 30.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        ' Despite its name, Label1 is given MaxLength, Multiline and ScrollBars, which are text
        ' box properties, so it is used as an editable 30-character box.
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""

        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.cboval3)
        Me.Panelscroll1.Controls.Add(Me.cboval1)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.cboval2)
        Me.Panelscroll1.Controls.Add(Me.cboval4)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.lblValues5)
        Me.Panelscroll1.Controls.Add(Me.lblValues7)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.cboval5)
        Me.Panelscroll1.Controls.Add(Me.lblValues6)
        ' At 224 pixels tall, the rows panel is taller than the 162-pixel page, so the lowest rows
        ' fall below the page's bottom edge.
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 224)
        ' Input rows are 26 pixels apart, at y 36, 62, 88, 114, 140, 166 and 192. Captions take x
        ' 2 to 130, and fields take x 130 to 226.
        Me.lblValues4.Location = New System.Drawing.Point(2, 114)
        Me.lblValues4.Size = New System.Drawing.Size(128, 20)
        Me.lblValues4.Text = "Weight Multiplier"

        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(128, 20)
        Me.lblValues1.Text = "Material"

        ' The pairing is by y. cboval3 at y 114 sits beside "Weight Multiplier", while cboval0 at
        ' y 36 sits beside "Material" (lblValues1).
        Me.cboval3.Location = New System.Drawing.Point(130, 114)
        Me.cboval3.Size = New System.Drawing.Size(96, 22)
        Me.cboval1.Location = New System.Drawing.Point(130, 62)
        Me.cboval1.Size = New System.Drawing.Size(96, 22)
        Me.cboval0.Location = New System.Drawing.Point(130, 36)
        Me.cboval0.Size = New System.Drawing.Size(96, 22)

        Me.lblValues2.Location = New System.Drawing.Point(2, 62)
        Me.lblValues2.Size = New System.Drawing.Size(128, 20)
        Me.lblValues2.Text = "Size"
        ' cboval2 at y 88 lines up with "Coefficient of Friction" (lblValues3), and cboval4 at y
        ' 140 lines up with "Number of Conductors" (lblValues5).
        Me.cboval2.Location = New System.Drawing.Point(130, 88)
        Me.cboval2.Size = New System.Drawing.Size(96, 22)
        Me.cboval4.Location = New System.Drawing.Point(130, 140)
        Me.cboval4.Size = New System.Drawing.Size(96, 22)


        ' The length entry at y 166 is a text box rather than a combo box, the only free-typed
        ' field on this page.
        Me.txtValues0.Location = New System.Drawing.Point(130, 166)
        Me.txtValues0.Size = New System.Drawing.Size(96, 22)
        Me.txtValues0.Text = ""
        Me.lblValues5.Location = New System.Drawing.Point(2, 140)
        Me.lblValues5.Size = New System.Drawing.Size(128, 20)
        Me.lblValues5.Text = "Number of Conductors "
        Me.lblValues7.Location = New System.Drawing.Point(2, 192)
        Me.lblValues7.Size = New System.Drawing.Size(128, 20)
        Me.lblValues7.Text = "Adder-Subtractor "
        Me.lblValues3.Location = New System.Drawing.Point(2, 88)
        Me.lblValues3.Size = New System.Drawing.Size(128, 20)
        Me.lblValues3.Text = "Coefficient of Friction "
        ' cboval5 at y 192 is the last row and lines up with "Adder-Subtractor" (lblValues7).
        Me.cboval5.Location = New System.Drawing.Point(130, 192)
        Me.cboval5.Size = New System.Drawing.Size(96, 22)
        Me.lblValues6.Location = New System.Drawing.Point(2, 166)
        Me.lblValues6.Size = New System.Drawing.Size(128, 20)
        Me.lblValues6.Text = "Length (ft) "

        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(348, 162)
        Me.TabPage2.Text = "Output"


        ' Same position, maximum and size as VScrollBar1, so both tabs show an identical scroll
        ' strip.
        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 135)

        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)

        ' lblTitle repeats Label1's text-box setup and gives the output page its own title strip.
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""

        Me.Panelscroll2.Controls.Add(Me.txtValOP4)
        Me.Panelscroll2.Controls.Add(Me.txtValOP3)
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.lblValO5)
        Me.Panelscroll2.Controls.Add(Me.lblValO4)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        ' Panelsave goes into the same panel as the result rows and overlaps the area from y 58 to
        ' 144.
        Me.Panelscroll2.Controls.Add(Me.Panelsave)

        Me.Panelscroll2.Size = New System.Drawing.Size(228, 224)

        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(11, 58)
        Me.Panelsave.Size = New System.Drawing.Size(202, 86)
        ' The save prompt stays hidden until other code sets Visible to True.
        Me.Panelsave.Visible = False
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        ' The trailing "!" makes 12.0 a Single literal, the type the Font constructor takes for
        ' its size.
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

        ' Output rows are 34 pixels apart, at text box y 38, 72, 106, 140 and 174. Their captions
        ' sit 2 pixels higher and are 32 pixels tall, so long captions can wrap onto two lines.
        Me.txtValOP4.Location = New System.Drawing.Point(128, 174)
        Me.txtValOP4.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP4.Text = ""
        Me.txtValOP3.Location = New System.Drawing.Point(128, 140)
        Me.txtValOP3.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP3.Text = ""
        Me.txtValOP2.Location = New System.Drawing.Point(128, 106)
        Me.txtValOP2.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP2.Text = ""
        Me.txtValOP1.Location = New System.Drawing.Point(128, 72)
        Me.txtValOP1.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP1.Text = ""
        ' lblValO5 at y 172 pairs with txtValOP4 at y 174, and lblValO1 at y 36 pairs with
        ' txtValOP0 at y 38. The index is one lower than the caption's number throughout.
        Me.lblValO5.Location = New System.Drawing.Point(2, 172)
        Me.lblValO5.Size = New System.Drawing.Size(122, 32)
        Me.lblValO5.Text = "Pulling Tension (lb)"
        Me.lblValO4.Location = New System.Drawing.Point(2, 138)
        Me.lblValO4.Size = New System.Drawing.Size(122, 32)
        Me.lblValO4.Text = "Maximum Pulling Length (ft)"
        Me.lblValO3.Location = New System.Drawing.Point(2, 104)
        Me.lblValO3.Size = New System.Drawing.Size(122, 32)
        Me.lblValO3.Text = "Maximum Pulling Tension (lb)"
        Me.lblValO1.Location = New System.Drawing.Point(2, 36)
        Me.lblValO1.Size = New System.Drawing.Size(122, 32)
        Me.lblValO1.Text = "Circular mil area "
        Me.lblValO2.Location = New System.Drawing.Point(2, 70)
        Me.lblValO2.Size = New System.Drawing.Size(122, 32)
        Me.lblValO2.Text = "Total Weight of one foot of wire(s)"
        Me.txtValOP0.Location = New System.Drawing.Point(128, 38)
        Me.txtValOP0.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP0.Text = ""


        ' Add_menu_items runs after both pages are built and before the form's Menu is set to
        ' MainMenu1.
        Add_menu_items()

        ' The tab control is 234 by 188 and fills the 234 by 192 client area except for a 4-pixel
        ' band at the bottom.
        Me.ClientSize = New System.Drawing.Size(234, 192)

        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False

        ' This call runs last, after every control has been parented and sized, so
        ' frm4WireTensionfill works on the finished layout.
        Call frm4WireTensionfill()
    End Sub

#Region " Windows Form Designer generated code "

 




#End Region

End Class

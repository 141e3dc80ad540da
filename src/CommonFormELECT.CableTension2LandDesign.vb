' Lays out, in code, a two-tab screen for a cable running over a sheave. The Input page collects
' the tension into the sheave, a sheave lb adder, the sheave diameter and a sidewall pressure
' multiplier. The Output page shows the tension out of the sheave, the sidewall pressure and the
' maximum allowed sidewall pressure. The one layout method builds each page from a header strip, a
' scroll bar and a scrolling panel of label/field rows, and adds a hidden file-name panel with
' Save and Cancel to the output page. It then builds and attaches the menu and calls
' frm4CableTension2fill last, so that call runs only once every control is in place.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " FEET INCH CONVERSION"


    ''' <summary>
    ''' Only places and sizes controls held in fields declared elsewhere in the partial class, so
    ''' each of those fields must already refer to a created control when this runs.
    ''' </summary>
    Public Sub frm4CableTension2LAND_Design()

        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' Set after both pages are added, so index 0 refers to the Input page and the form opens
        ' on it.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(314, 187)

        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(306, 161)
        Me.TabPage1.Text = "Input"

        Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 136)


        Me.Paneliput.Controls.Add(Label1)
        ' The panel starts at y = -4 and the header field sits at y = 4 inside it, so the header
        ' begins at y = 0 on the page and ends at y = 30, just under the scroll bar's top at y =
        ' 29.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(320, 34)

        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' The header text is capped at 30 characters and wraps inside its own vertical scroll bar.
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(320, 30)
        Me.Label1.Text = ""


        ' Rows sit 32 pixels apart (y = 38, 70, 102, 134), with captions at x = 2 and inputs at x
        ' = 188. A caption pairs with the input at the same y, so lblValues1 goes with txtValues0,
        ' lblValues2 with cboval0, lblValues3 with cboval1 and lblValues4 with cboval2.
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.cboval2)
        Me.Panelscroll1.Controls.Add(Me.cboval1)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)

        Me.Panelscroll1.Size = New System.Drawing.Size(308, 186)


        ' Only the tension is a free-text box; the other three inputs are drop-down lists, whose
        ' items are not set in this method.
        Me.txtValues0.Location = New System.Drawing.Point(188, 38)
        Me.txtValues0.Size = New System.Drawing.Size(112, 22)
        Me.txtValues0.Text = ""

        Me.cboval2.Location = New System.Drawing.Point(188, 134)
        Me.cboval2.Size = New System.Drawing.Size(112, 22)

        Me.cboval1.Location = New System.Drawing.Point(188, 102)
        Me.cboval1.Size = New System.Drawing.Size(112, 22)

        Me.cboval0.Location = New System.Drawing.Point(188, 70)
        Me.cboval0.Size = New System.Drawing.Size(112, 22)

        Me.lblValues4.Location = New System.Drawing.Point(2, 134)
        Me.lblValues4.Size = New System.Drawing.Size(166, 22)
        Me.lblValues4.Text = "Sidewall pressure multiplier"
        Me.lblValues3.Location = New System.Drawing.Point(2, 102)
        Me.lblValues3.Size = New System.Drawing.Size(166, 22)
        Me.lblValues3.Text = "Diameter of sheave (in)"
        Me.lblValues2.Location = New System.Drawing.Point(2, 70)
        Me.lblValues2.Size = New System.Drawing.Size(166, 22)
        Me.lblValues2.Text = "Sheave Lb Adder "
        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        Me.lblValues1.Size = New System.Drawing.Size(166, 22)
        Me.lblValues1.Text = "Tension into sheave "


        'Page 2
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        ' Built like the Input page, with the same header position, scroll bar geometry and
        ' 32-pixel row spacing.
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(306, 161)
        Me.TabPage2.Text = "Output"

        Me.VScrollBar2.Location = New System.Drawing.Point(307, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 136)


        Me.Paneloput.Controls.Add(Me.lblTitle)

        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(320, 34)

        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(320, 30)
        Me.lblTitle.Text = ""


        ' Output rows also pair by y: lblValO1 with txtValOP0, lblValO2 with txtValOP1 and
        ' lblValO3 with txtValOP2.
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(308, 178)
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        ' Starts hidden. At (24, 36) and 260 by 110 it sits over the output rows, and nothing in
        ' this method makes it visible.
        Me.Panelsave.Visible = False
        ' A black strip 1 pixel wide and 102 high, which draws a line down the left edge of the
        ' save panel.
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Size = New System.Drawing.Size(250, 22)
        Me.Label2.Text = "File Name :"


        Me.TextBox3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox3.Text = ""
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"
        Me.txtValOP2.Location = New System.Drawing.Point(190, 102)
        Me.txtValOP2.Size = New System.Drawing.Size(112, 22)
        Me.txtValOP2.Text = ""
        Me.txtValOP1.Location = New System.Drawing.Point(190, 70)
        Me.txtValOP1.Size = New System.Drawing.Size(112, 22)
        Me.txtValOP1.Text = ""
        Me.txtValOP0.Location = New System.Drawing.Point(190, 38)
        Me.txtValOP0.Size = New System.Drawing.Size(112, 22)
        Me.txtValOP0.Text = ""
        Me.lblValO3.Location = New System.Drawing.Point(2, 102)
        ' This caption is 30 high instead of 22, giving the longer text room to wrap onto a second
        ' line.
        Me.lblValO3.Size = New System.Drawing.Size(182, 30)
        Me.lblValO3.Text = "Max. allowed Sidewall Pressure (lb)"
        Me.lblValO2.Location = New System.Drawing.Point(2, 70)
        Me.lblValO2.Size = New System.Drawing.Size(182, 22)
        Me.lblValO2.Text = "Sidewall Pressure (lb)"
        Me.lblValO1.Location = New System.Drawing.Point(2, 38)
        Me.lblValO1.Size = New System.Drawing.Size(182, 22)
        Me.lblValO1.Text = "Tension out of sheave "

        ' The menu items are built before MainMenu1 is attached as the form's menu below.
        Call Add_menu_items()

        Me.ClientSize = New System.Drawing.Size(314, 166)

        Me.Controls.Add(Me.TabControl1)

        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False

        ' Called last so it works on a fully assembled form, with both pages and the menu in
        ' place.
        Call frm4CableTension2fill()

    End Sub


#End Region


#Region " FEET INCH CONVERSION Values:"

#End Region

End Class

' Lays out a two-page cable tension form for sheave design. The Input page takes tension into the
' sheave, a sheave pound adder, sheave diameter and a sidewall pressure multiplier. The Output
' page shows tension out of the sheave, sidewall pressure and the maximum allowed sidewall
' pressure. The method creates no controls: it only sets positions, sizes, captions and parents on
' the class's control fields. Each page stacks a fixed title panel, a taller scrolling panel and a
' vertical scroll bar, the output page also holds a hidden file-name save panel, and the tab
' control joins the form last, once its whole tree is filled.
Imports System.math
Imports System.Runtime.InteropServices

Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Must run only after every control field referenced here has been instantiated, because each
    ''' line dereferences one and a Nothing field would throw.
    ''' </summary>
    Public Sub frm4CableTension2_DesignPR()

        '
        'TabControl1
        '
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)

        ' Selecting index 0 only works because both pages were added just above, and it makes the
        ' Input page the one shown first.
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(240, 268)
        '
        'TabPage1
        '
        TabPage1.Controls.Add(VScrollBar1)
        ' Windows Forms puts earlier-added children on top, so VScrollBar1, added before this
        ' line, stays in front where it overlaps the last column of the 228-wide scrolling panel
        ' at x 227.
        TabPage1.Controls.Add(Paneliput)
        TabPage1.Controls.Add(Panelscroll1)
        TabPage1.Location = New System.Drawing.Point(4, 4)
        TabPage1.Size = New System.Drawing.Size(232, 242)
        TabPage1.Text = "Input"
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.Gainsboro
        ' Label1 takes MaxLength, Multiline and ScrollBars, so it is a text box acting as the page
        ' title, limited to 30 characters with a vertical bar for longer text.
        Label1.Location = New System.Drawing.Point(0, 4)
        Label1.MaxLength = 30
        Label1.Multiline = True
        Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Label1.Size = New System.Drawing.Size(240, 30)
        Label1.Text = ""
        '
        'txtValues0
        '
        txtValues0.Location = New System.Drawing.Point(128, 40)
        ' Input rows step by 38 pixels (40, 78, 116, 154), with labels at x 0 and entry controls
        ' at x 128. Each entry control shares its y with the label numbered one higher, so
        ' txtValues0 pairs with lblValues1 and cboval2 with lblValues4.
        txtValues0.Size = New System.Drawing.Size(98, 22)

        'cboval2
        '
        cboval2.Location = New System.Drawing.Point(128, 154)
        cboval2.Size = New System.Drawing.Size(98, 22)

        'cboval1
        '
        cboval1.Location = New System.Drawing.Point(128, 116)
        cboval1.Size = New System.Drawing.Size(98, 22)

        'cboval0
        '
        cboval0.Location = New System.Drawing.Point(128, 78)
        cboval0.Size = New System.Drawing.Size(98, 22)

        'lblValues4
        '
        lblValues4.Location = New System.Drawing.Point(0, 154)
        lblValues4.Size = New System.Drawing.Size(126, 30)
        lblValues4.Text = "Sidewall pressure multiplier"

        'lblValues3
        '
        lblValues3.Location = New System.Drawing.Point(0, 116)
        lblValues3.Size = New System.Drawing.Size(126, 30)
        lblValues3.Text = "Diameter of sheave (in)"

        '
        'lblValues2
        '
        lblValues2.Location = New System.Drawing.Point(0, 78)
        lblValues2.Size = New System.Drawing.Size(126, 30)
        lblValues2.Text = "Sheave Lb Adder "

        '
        'lblValues1
        '
        lblValues1.Location = New System.Drawing.Point(0, 40)
        lblValues1.Size = New System.Drawing.Size(126, 30)
        lblValues1.Text = "Tension into sheave "
        '
        'TabPage2
        '
        TabPage2.Controls.Add(VScrollBar2)
        TabPage2.Controls.Add(Paneloput)
        TabPage2.Controls.Add(Panelscroll2)
        TabPage2.Location = New System.Drawing.Point(4, 4)
        TabPage2.Size = New System.Drawing.Size(232, 242)
        TabPage2.Text = "Output"

        '
        'txtValOP2
        '
        txtValOP2.Location = New System.Drawing.Point(130, 114)
        ' Output rows use the same 38-pixel step at 38, 76 and 114, pairing txtValOP0, txtValOP1
        ' and txtValOP2 with lblValO1, lblValO2 and lblValO3. Each label ends at x 129 (2 + 127),
        ' one pixel left of its box at x 130.
        txtValOP2.Size = New System.Drawing.Size(96, 22)

        '
        'txtValOP1
        '
        txtValOP1.Location = New System.Drawing.Point(130, 76)
        txtValOP1.Size = New System.Drawing.Size(96, 22)

        'txtValOP0
        '
        txtValOP0.Location = New System.Drawing.Point(130, 38)
        txtValOP0.Size = New System.Drawing.Size(96, 22)

        'lblValO3
        '
        lblValO3.Location = New System.Drawing.Point(2, 114)
        lblValO3.Size = New System.Drawing.Size(127, 30)
        lblValO3.Text = "Max. allowed Sidewall Pressure (lb)"

        'lblValO2
        '
        lblValO2.Location = New System.Drawing.Point(2, 76)
        lblValO2.Size = New System.Drawing.Size(127, 22)
        lblValO2.Text = "Sidewall Pressure (lb)"
        'lblValO1
        '
        lblValO1.Location = New System.Drawing.Point(2, 38)
        lblValO1.Size = New System.Drawing.Size(127, 22)
        lblValO1.Text = "Tension out of sheave "

        'lblTitle
        '
        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""

        '
        'Panelscroll1
        '

        Panelscroll1.Controls.Add(lblValues3)
        Panelscroll1.Controls.Add(lblValues2)
        Panelscroll1.Controls.Add(lblValues1)
        Panelscroll1.Controls.Add(cboval2)
        Panelscroll1.Controls.Add(cboval1)
        Panelscroll1.Controls.Add(txtValues0)
        Panelscroll1.Controls.Add(cboval0)
        Panelscroll1.Controls.Add(lblValues4)
        ' At 254 high the scrolling panel is taller than the 242-high tab page, so its lower part
        ' lies past the page's visible area.
        Panelscroll1.Size = New System.Drawing.Size(228, 254)
        '
        'Paneliput
        '
        Paneliput.Controls.Add(Label1)
        ' Placing the title panel at y -4, with Label1 at y 4 inside it, puts the title's top edge
        ' at y 0 on the page (-4 + 4).
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)
        '
        'VScrollBar1
        '
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        ' No Minimum or Value is set, so the bar keeps its default minimum of 0, starts at the top
        ' and ranges up to 91.
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 216)
        '
        'Panelscroll2
        '

        Panelscroll2.Controls.Add(txtValOP2)
        Panelscroll2.Controls.Add(txtValOP1)
        Panelscroll2.Controls.Add(txtValOP0)
        Panelscroll2.Controls.Add(lblValO3)
        Panelscroll2.Controls.Add(lblValO2)
        Panelscroll2.Controls.Add(lblValO1)
        ' Panelsave is a child of the output scrolling panel, so it sits at panel coordinates,
        ' covering y 80 to 202 (80 + 122).
        Panelscroll2.Controls.Add(Panelsave)
        Panelscroll2.Size = New System.Drawing.Size(228, 254)
        '
        'Paneloput
        '
        Paneloput.Controls.Add(lblTitle)
        Paneloput.Location = New System.Drawing.Point(0, -4)
        Paneloput.Size = New System.Drawing.Size(240, 34)
        '
        'VScrollBar2
        '
        VScrollBar2.Location = New System.Drawing.Point(227, 29)
        VScrollBar2.Maximum = 91
        VScrollBar2.Size = New System.Drawing.Size(13, 216)
        '
        'Panelsave
        '
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel6)
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(9, 80)
        Panelsave.Size = New System.Drawing.Size(216, 122)
        ' The save panel starts hidden, so its file-name box and Save and Cancel buttons take no
        ' input until it is made visible.
        Panelsave.Visible = False
        '
        'Panel6
        '
        Panel6.BackColor = System.Drawing.Color.Black
        Panel6.Location = New System.Drawing.Point(258, 0)
        Panel6.Size = New System.Drawing.Size(2, 112)
        '
        'Panel18
        '
        Panel18.BackColor = System.Drawing.Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)
        Panel18.Size = New System.Drawing.Size(1, 102)
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(8, 6)
        Label2.Size = New System.Drawing.Size(200, 22)
        Label2.Text = "File Name :"
        '
        'TextBox3
        '
        TextBox3.Location = New System.Drawing.Point(8, 36)
        TextBox3.Size = New System.Drawing.Size(200, 22)
        TextBox3.Text = ""
        '
        'Buttonsave
        '
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(32, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"
        '
        'Buttoncancel
        '
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        ' The tab control is attached only after its pages and panels are complete, so the whole
        ' tree enters the form in one step. MainMenu1 then becomes the form's menu, and the
        ' minimize box is turned off.
        Me.Controls.Add(TabControl1)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False
    End Sub
#End Region

End Class

' Lays out a two-tab calculator form, with an Input tab and an Output tab, by placing
' already-declared control fields into panels and fixing their positions, sizes and captions.
' Auto1_designPR arranges the fields for a highway crosswind calculation. Auto2_designPR arranges
' them for a model-car scale conversion. Both reuse the same tab pages, title boxes, scroll bars
' and hidden save panel. Neither method creates any control, so every field must already be
' instantiated before either is called. Both write the same properties of the shared fields, so
' whichever runs last decides the positions, texts and window caption.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the crosswind layout: three input rows on the Input tab, result boxes and a hidden
    ''' file-name panel on the Output tab, then attaches the tab control to the form.
    ''' </summary>
    Public Sub Auto1_designPR()

        'Tab Control Properties
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        ' Index 0 is TabPage1, the Input page, because it was added to the tab control first.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 268)

        '===================== Tab Panels =================================
        'Tab Page : Input
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        ' Controls added earlier sit in front in the z-order, so the scroll bar and then the title
        ' panel draw over Panelscroll1, which is added last and whose location is not set here.
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 242)
        Me.TabPage1.Text = "Input"
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29) 'Add Control To Place via Vscrollbar
        ' If LargeChange keeps its default of 10, the highest value reachable by scrolling is 91 -
        ' 10 + 1 = 82.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 217)

        'Title
        Me.Paneliput.Controls.Add(Me.Label1)
        ' The panel is shifted up 4 pixels while Label1 sits 4 pixels down inside it, so the title
        ' box begins at the page top and covers y 0 to 30; the scroll bar starts at y 29, just
        ' under it.
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' Label1 is configured through text-box properties (MaxLength, Multiline, ScrollBars), and
        ' MaxLength caps a typed title at 30 characters.
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        'Input Values
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 238)

        ' Rows are matched by y coordinate, and label numbers run one ahead of text-box numbers:
        ' lblValues1 with txtValues0 at y 36-38 (highway heading), lblValues2 with txtValues1 at y
        ' 74 (wind direction), lblValues3 with txtValues2 at y 110 (wind speed); the first row
        ' clears the 30-pixel title band.
        Me.txtValues2.Location = New System.Drawing.Point(128, 110)
        Me.txtValues2.Size = New System.Drawing.Size(96, 22)
        Me.lblValues3.Location = New System.Drawing.Point(2, 110)
        ' Labels are 126 wide and 30 tall so two-line captions wrap beside the 22-pixel text
        ' boxes, which start at x 128 and leave a 2-pixel gap.
        Me.lblValues3.Size = New System.Drawing.Size(126, 30)
        Me.lblValues3.Text = "Wind Speed ( MPH )"

        Me.lblValues2.Location = New System.Drawing.Point(2, 74)
        Me.lblValues2.Size = New System.Drawing.Size(126, 30)
        Me.lblValues2.Text = "Wind (From) Compass Direction "

        Me.lblValues1.Location = New System.Drawing.Point(2, 36)
        Me.lblValues1.Size = New System.Drawing.Size(126, 30)
        Me.lblValues1.Text = "Highway Direction Compass Heading"

        Me.txtValues1.Location = New System.Drawing.Point(128, 74)
        Me.txtValues1.Size = New System.Drawing.Size(96, 22)

        Me.txtValues0.Location = New System.Drawing.Point(128, 38)
        Me.txtValues0.Size = New System.Drawing.Size(96, 22)

        'Tab Page : Output
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 242)
        Me.TabPage2.Text = "Output"

        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29) 'Add Control To Place via Vscrollbar
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 217)

        'Title
        Me.Paneloput.Controls.Add(Me.lblTitle)
        ' Uses the same 4-pixel offset as the input title so lblTitle covers y 0 to 30 of the
        ' Output page.
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)

        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        ' lblTitle is set up through the same text-box properties as Label1, with the same
        ' 30-character limit on typing.
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        'Output Values
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.txtValOP3)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)

        Me.Panelscroll2.Size = New System.Drawing.Size(228, 238)

        'Textboxes Property
        Me.txtValOP2.Location = New System.Drawing.Point(126, 102)
        Me.txtValOP2.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP1.Location = New System.Drawing.Point(126, 66)
        Me.txtValOP1.Size = New System.Drawing.Size(96, 22)

        'Labels Property
        Me.lblValO2.Location = New System.Drawing.Point(0, 102)
        Me.lblValO2.Size = New System.Drawing.Size(126, 30)
        Me.lblValO2.Text = "Highway Forward Speed ( MPH )"

        Me.txtValOP3.Location = New System.Drawing.Point(126, 128)
        Me.txtValOP3.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP0.Location = New System.Drawing.Point(126, 40)
        Me.txtValOP0.Size = New System.Drawing.Size(96, 22)
        Me.lblValO1.Location = New System.Drawing.Point(0, 40)
        Me.lblValO1.Size = New System.Drawing.Size(126, 30)
        Me.lblValO1.Text = "Crosswind Factor ( MPH )"

        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel6)
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        ' Panelsave spans x 9 to 225 and y 80 to 202 inside Panelscroll2, overlapping the output
        ' rows at y 102 and 128, and it starts hidden.
        Me.Panelsave.Location = New System.Drawing.Point(9, 80)
        Me.Panelsave.Size = New System.Drawing.Size(216, 122)
        Me.Panelsave.Visible = False

        'Background
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(258, 0)
        Me.Panel6.Size = New System.Drawing.Size(2, 112)

        Me.Panel18.BackColor = System.Drawing.Color.Black
        ' Panel18 is a 1-pixel black strip along the panel's left edge from y 2 to 104, acting as
        ' a border line.
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)

        ' 12! is a Single literal giving a 12-point regular Tahoma caption; the buttons below use
        ' 9-point bold.
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(200, 22)
        Me.Label2.Text = "File Name :"

        Me.TextBox3.Location = New System.Drawing.Point(8, 36)
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.Text = ""

        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' The two 70-pixel buttons span x 32-102 and 112-182 with a 10-pixel gap, so their pair is
        ' centred at x 107 in the 216-wide panel.
        Me.Buttonsave.Location = New System.Drawing.Point(32, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"

        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"


        '==================================== Main Controls ==================================================================='
        Me.Controls.Add(Me.TabControl1)
        ' Form.Menu takes a MainMenu, so MainMenu1 becomes the window's menu bar; MinimizeBox
        ' False removes the minimize button.
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Highway Crosswind - EngCalc"
    End Sub

    ''' <summary>
    ''' Builds the scale-conversion layout on the same shared fields: cboval0 and two text boxes on
    ''' the Input tab, two result boxes on the Output tab, and the same hidden save panel.
    ''' </summary>
    Public Sub Auto2_designPR()

        'Tab Control Properties
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 268)

        '===================== Tab Panels =================================
        'Tab Page : Input
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 242)
        Me.TabPage1.Text = "Input"
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29) 'Add Control To Place via Vscrollbar
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 217)

        'Title
        Me.Paneliput.Controls.Add(Me.Label1)
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)

        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        'Input Values
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 238)

        ' cboval0 at y 48 pairs with lblValues1 "Current Model Scale", txtValues0 at y 84 pairs
        ' with lblValues2, and txtValues1 at y 120 pairs with lblValues3, which is 32 tall so its
        ' longer caption can wrap.
        Me.txtValues1.Location = New System.Drawing.Point(128, 120)
        Me.txtValues1.Size = New System.Drawing.Size(96, 22)
        Me.txtValues0.Location = New System.Drawing.Point(128, 84)
        Me.txtValues0.Size = New System.Drawing.Size(96, 22)
        Me.cboval0.Location = New System.Drawing.Point(128, 48)
        Me.cboval0.Size = New System.Drawing.Size(96, 22)
        Me.lblValues3.Location = New System.Drawing.Point(2, 120)
        Me.lblValues3.Size = New System.Drawing.Size(124, 32)
        Me.lblValues3.Text = "Life Size Feet (to be scaled) "
        Me.lblValues2.Location = New System.Drawing.Point(2, 84)
        ' Single-line captions get a 22-pixel height to match the text boxes beside them.
        Me.lblValues2.Size = New System.Drawing.Size(124, 22)
        Me.lblValues2.Text = "Model Scale Fraction "
        Me.lblValues1.Location = New System.Drawing.Point(2, 48)
        Me.lblValues1.Size = New System.Drawing.Size(124, 22)
        Me.lblValues1.Text = "Current Model Scale "

        'Tab Page : Output
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)

        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 242)
        Me.TabPage2.Text = "Output"

        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29) 'Add Control To Place via Vscrollbar
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 217)

        'Title
        Me.Paneloput.Controls.Add(Me.lblTitle)
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)

        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        'Output Values
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 238)
        'Textboxes Property
        Me.txtValOP1.Location = New System.Drawing.Point(128, 86)
        Me.txtValOP1.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP0.Location = New System.Drawing.Point(128, 48)
        Me.txtValOP0.Size = New System.Drawing.Size(96, 22)
        'Labels Property
        Me.lblValO2.Location = New System.Drawing.Point(2, 86)
        Me.lblValO2.Size = New System.Drawing.Size(124, 22)
        Me.lblValO2.Text = "Inches (scale size) "
        Me.lblValO1.Location = New System.Drawing.Point(2, 48)
        Me.lblValO1.Size = New System.Drawing.Size(124, 22)
        Me.lblValO1.Text = "Inches = 1 foot "
        ' The save panel block repeats the crosswind setup value for value, so a change to its
        ' layout has to be made in both methods.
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
        'Background
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(258, 0)
        Me.Panel6.Size = New System.Drawing.Size(2, 112)
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular)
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
        '==================================== Main Controls ==================================================================='
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        ' The window caption identifies which calculator layout was applied.
        Me.Text = "Model Car Life Size Scale  - EngCalc"
    End Sub
End Class

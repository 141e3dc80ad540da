' Builds and rearranges a small two-tab calculator screen for bend tension. The Input tab has
' fields for the feeding-end tension, bend angle, bend radius, pulling-end tension and a
' friction-coefficient list. The Output tab has fields for total tension, sidewall pressure and
' maximum allowed sidewall pressure, plus a hidden file-name save box. frm4WireTension2SQR_Design
' places these controls and then calls frm4WireTension2fill to fill the friction list.
' Loadcontrols compares the screen's width and height and calls the matching orientation routine.
' Potrait_resize and LandScape_resize each run a per-form designer chosen by formid_elect, rebuild
' the shared keyboard and title panels, and set that orientation's flag.
Imports System
Imports System.IO
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing
Imports System.Windows.Forms


Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

#Region " 4 Cable Tension2 "
    ''' <summary>
    ''' Places every control of both tabs in a fixed 234 by 192 client area, attaches MainMenu1 and
    ''' fills the friction list last. It only sets positions, sizes and captions; no event handlers
    ''' are attached and no values are read here.
    ''' </summary>
    Public Sub frm4WireTension2SQR_Design()

        ' Add_menu_items runs before MainMenu1 is assigned as the form's menu near the end of this
        ' method.
        Add_menu_items()

        TabControl1.Controls.Add(Me.TabPage1)
        TabControl1.Controls.Add(Me.TabPage2)
        ' Index 0 is TabPage1, the first page added, so the form opens on the Input tab.
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(234, 188)

        ' 
        ' TabPage1
        ' 
        Me.TabPage1.Controls.Add(Me.VScrollBar1)
        Me.TabPage1.Controls.Add(Me.Paneliput)
        Me.TabPage1.Controls.Add(Me.Panelscroll1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(226, 162)
        Me.TabPage1.Text = "Input"
        ' 
        ' VScrollBar1
        ' 
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        ' The bar fills the strip below the header (y 29, 135 tall, ending at y 164) beside
        ' Panelscroll1, whose contents are taller than the tab page.
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 135)
        ' 
        ' Paneliput
        ' 
        Me.Paneliput.Controls.Add(Me.Label1)
        ' The y offset of -4, combined with Label1's y of 4 inside the panel, puts the header box
        ' flush with the top of the page (-4 + 4 = 0).
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)
        ' 
        ' Label1
        ' 
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        ' Label1 is set up with text-box properties: at most 30 characters, multiline, with a
        ' vertical scroll bar, and an empty caption until other code fills it.
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = ""
        ' 
        ' Panelscroll1
        ' 
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.lblValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues5)
        Me.Panelscroll1.Controls.Add(Me.lblValues3)
        Me.Panelscroll1.Controls.Add(Me.lblValues4)
        Me.Panelscroll1.Controls.Add(Me.txtValues3)
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.lblValues1)
        Me.Panelscroll1.Controls.Add(Me.cboval0)
        Me.Panelscroll1.Controls.Add(Me.txtValues0)
        ' At 238 pixels the panel is taller than the 162-pixel tab page, so with the panel at its
        ' default position the friction row at y 182 starts below the visible area.
        Me.Panelscroll1.Size = New System.Drawing.Size(228, 238)
        ' 
        ' txtValues1
        ' 
        Me.txtValues1.Location = New System.Drawing.Point(130, 74)
        ' Entry boxes sit at x 130, to the right of the 122-wide captions at x 2. Each box's index
        ' is one lower than its caption's: txtValues1 pairs with lblValues2 at y 74, and
        ' txtValues0 with lblValues1 at y 38.
        Me.txtValues1.Size = New System.Drawing.Size(96, 22)
        Me.txtValues1.Text = ""
        ' 
        ' lblValues2
        ' 
        Me.lblValues2.Location = New System.Drawing.Point(2, 74)
        Me.lblValues2.Size = New System.Drawing.Size(122, 30)
        ' Input rows are 36 pixels apart: 38, 74, 110, 146 and 182.
        Me.lblValues2.Text = "Total angle of bend(degrees)"
        ' 
        ' lblValues5
        ' 
        Me.lblValues5.Location = New System.Drawing.Point(2, 182)
        Me.lblValues5.Size = New System.Drawing.Size(122, 30)
        Me.lblValues5.Text = "Coefficient of Friction "
        ' 
        ' lblValues3
        ' 
        Me.lblValues3.Location = New System.Drawing.Point(2, 110)
        Me.lblValues3.Size = New System.Drawing.Size(122, 30)
        Me.lblValues3.Text = "Radius of bend (in) "
        ' 
        ' lblValues4
        ' 
        Me.lblValues4.Location = New System.Drawing.Point(2, 146)
        Me.lblValues4.Size = New System.Drawing.Size(122, 30)
        ' This caption belongs to txtValues3, the fourth numeric entry at y 146.
        Me.lblValues4.Text = "Tension at pulling end straight section"
        ' 
        ' txtValues3
        ' 
        Me.txtValues3.Location = New System.Drawing.Point(130, 146)
        Me.txtValues3.Size = New System.Drawing.Size(96, 22)
        Me.txtValues3.Text = ""
        ' 
        ' txtValues2
        ' 
        Me.txtValues2.Location = New System.Drawing.Point(130, 110)
        Me.txtValues2.Size = New System.Drawing.Size(96, 22)
        Me.txtValues2.Text = ""
        ' 
        ' lblValues1
        ' 
        Me.lblValues1.Location = New System.Drawing.Point(2, 38)
        Me.lblValues1.Size = New System.Drawing.Size(122, 30)
        Me.lblValues1.Text = "Tension at feeding end straight section"
        ' 
        ' cboval0
        ' 
        Me.cboval0.Location = New System.Drawing.Point(130, 182)
        ' cboval0 is the friction-coefficient row at y 182. Its items come from
        ' frm4WireTension2fill, and no text or selection is set here.
        Me.cboval0.Size = New System.Drawing.Size(96, 22)
        ' 
        ' txtValues0
        ' 
        Me.txtValues0.Location = New System.Drawing.Point(130, 38)
        Me.txtValues0.Size = New System.Drawing.Size(96, 22)
        Me.txtValues0.Text = ""

        ' 
        ' TabPage2
        ' 
        Me.TabPage2.Controls.Add(Me.VScrollBar2)
        Me.TabPage2.Controls.Add(Me.Paneloput)
        Me.TabPage2.Controls.Add(Me.Panelscroll2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(324, 162)
        Me.TabPage2.Text = "Output"
        ' 
        ' VScrollBar2
        ' 
        Me.VScrollBar2.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar2.Maximum = 91
        Me.VScrollBar2.Size = New System.Drawing.Size(13, 135)
        ' 
        ' Paneloput
        ' 
        Me.Paneloput.Controls.Add(Me.lblTitle)
        ' Same -4 offset as Paneliput, so lblTitle also sits flush at the top of the Output page.
        Me.Paneloput.Location = New System.Drawing.Point(0, -4)
        Me.Paneloput.Size = New System.Drawing.Size(240, 34)
        ' 
        ' lblTitle
        ' 
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""
        ' 
        ' Panelscroll2
        ' 
        Me.Panelscroll2.Controls.Add(Me.txtValOP1)
        ' Output boxes are numbered one lower than their captions: txtValOP0 at y 36 pairs with
        ' lblValO1, txtValOP1 at y 64 with lblValO2, and txtValOP2 at y 92 with lblValO3, 28
        ' pixels apart.
        Me.Panelscroll2.Controls.Add(Me.txtValOP0)
        Me.Panelscroll2.Controls.Add(Me.lblValO3)
        Me.Panelscroll2.Controls.Add(Me.lblValO1)
        Me.Panelscroll2.Controls.Add(Me.txtValOP2)
        Me.Panelscroll2.Controls.Add(Me.lblValO2)
        Me.Panelscroll2.Controls.Add(Me.Panelsave)
        Me.Panelscroll2.Size = New System.Drawing.Size(228, 238)
        ' 
        ' Panelsave
        ' 
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        ' At (11, 58) and 86 pixels tall, the save box spans y 58 to 144, which covers the
        ' sidewall-pressure rows at y 64 and 92 whenever it is made visible.
        Me.Panelsave.Location = New System.Drawing.Point(11, 58)
        Me.Panelsave.Size = New System.Drawing.Size(202, 86)
        ' The save box starts hidden, and nothing in this method shows it.
        Me.Panelsave.Visible = False
        ' 
        ' Panel18
        ' 
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        ' Panel18 is a one-pixel-wide black strip down the save box's left edge, acting as a
        ' border line.
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        ' 
        ' Label2
        ' 
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(186, 22)
        ' Caption for TextBox3, where the file name is typed.
        Me.Label2.Text = "File Name :"
        ' 
        ' TextBox3
        ' 
        Me.TextBox3.Location = New System.Drawing.Point(6, 32)
        Me.TextBox3.Size = New System.Drawing.Size(188, 22)
        Me.TextBox3.Text = ""
        ' 
        ' Buttonsave
        ' 
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        ' The two buttons are each 70 wide, at x 24 and x 104, leaving a 10-pixel gap between them
        ' inside the 202-wide box.
        Me.Buttonsave.Location = New System.Drawing.Point(24, 60)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        ' 
        ' Buttoncancel
        ' 
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(104, 60)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"
        ' 
        ' txtValOP1
        ' 
        Me.txtValOP1.Location = New System.Drawing.Point(130, 64)
        Me.txtValOP1.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP1.Text = ""
        ' 
        ' txtValOP0
        ' 
        Me.txtValOP0.Location = New System.Drawing.Point(130, 36)
        Me.txtValOP0.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP0.Text = ""
        ' 
        ' lblValO3
        ' 
        Me.lblValO3.Location = New System.Drawing.Point(2, 92)
        Me.lblValO3.Size = New System.Drawing.Size(128, 30)
        Me.lblValO3.Text = "Max. allowed Sidewall Pressure (Lb)"
        ' 
        ' lblValO1
        ' 
        Me.lblValO1.Location = New System.Drawing.Point(2, 36)
        Me.lblValO1.Size = New System.Drawing.Size(128, 22)
        Me.lblValO1.Text = "Total Tension (Lb)"
        ' 
        ' txtValOP2
        ' 
        Me.txtValOP2.Location = New System.Drawing.Point(130, 92)
        Me.txtValOP2.Size = New System.Drawing.Size(96, 22)
        Me.txtValOP2.Text = ""
        ' 
        ' lblValO2
        ' 
        Me.lblValO2.Location = New System.Drawing.Point(2, 64)
        Me.lblValO2.Size = New System.Drawing.Size(128, 22)
        Me.lblValO2.Text = "Sidewall Pressure (Lb)"

        ' The client area is 4 pixels taller than the 188-tall TabControl.
        Me.ClientSize = New System.Drawing.Size(234, 192)

        Me.Controls.Add(Me.TabControl1)


        Me.Menu = MainMenu1
        Me.MinimizeBox = False

        ' frm4WireTension2fill runs last. Items.Add appends, so running this design method twice
        ' on the same combo box would list every coefficient twice.
        frm4WireTension2fill()

    End Sub

    ''' <summary>
    ''' Fills cboval0 with coefficients as strings, descending from 1.0 to 0.1 in steps of 0.01,
    ''' then 0.0001 and 0.5 at the end. Because the items are text, any code that uses the chosen
    ''' value has to convert the selected string to a number.
    ''' </summary>
    Public Sub frm4WireTension2fill()
        Me.cboval0.Items.Add("1.0")
        Me.cboval0.Items.Add("0.99")
        Me.cboval0.Items.Add("0.98")
        Me.cboval0.Items.Add("0.97")
        Me.cboval0.Items.Add("0.96")
        Me.cboval0.Items.Add("0.95")
        Me.cboval0.Items.Add("0.94")
        Me.cboval0.Items.Add("0.93")
        Me.cboval0.Items.Add("0.92")
        Me.cboval0.Items.Add("0.91")
        Me.cboval0.Items.Add("0.9")
        Me.cboval0.Items.Add("0.89")
        Me.cboval0.Items.Add("0.88")
        Me.cboval0.Items.Add("0.87")
        Me.cboval0.Items.Add("0.86")
        Me.cboval0.Items.Add("0.85")
        Me.cboval0.Items.Add("0.84")
        Me.cboval0.Items.Add("0.83")
        Me.cboval0.Items.Add("0.82")
        Me.cboval0.Items.Add("0.81")
        Me.cboval0.Items.Add("0.8")
        Me.cboval0.Items.Add("0.79")
        Me.cboval0.Items.Add("0.78")
        Me.cboval0.Items.Add("0.77")
        Me.cboval0.Items.Add("0.76")
        Me.cboval0.Items.Add("0.75")
        Me.cboval0.Items.Add("0.74")
        Me.cboval0.Items.Add("0.73")
        Me.cboval0.Items.Add("0.72")
        Me.cboval0.Items.Add("0.71")
        Me.cboval0.Items.Add("0.7")
        Me.cboval0.Items.Add("0.69")
        Me.cboval0.Items.Add("0.68")
        Me.cboval0.Items.Add("0.67")
        Me.cboval0.Items.Add("0.66")
        Me.cboval0.Items.Add("0.65")
        Me.cboval0.Items.Add("0.64")
        Me.cboval0.Items.Add("0.63")
        Me.cboval0.Items.Add("0.62")
        Me.cboval0.Items.Add("0.61")
        Me.cboval0.Items.Add("0.6")
        Me.cboval0.Items.Add("0.59")
        Me.cboval0.Items.Add("0.58")
        Me.cboval0.Items.Add("0.57")
        Me.cboval0.Items.Add("0.56")
        Me.cboval0.Items.Add("0.55")
        Me.cboval0.Items.Add("0.54")
        Me.cboval0.Items.Add("0.53")
        Me.cboval0.Items.Add("0.52")
        Me.cboval0.Items.Add("0.51")
        Me.cboval0.Items.Add("0.5")
        Me.cboval0.Items.Add("0.49")
        Me.cboval0.Items.Add("0.48")
        Me.cboval0.Items.Add("0.47")
        Me.cboval0.Items.Add("0.46")
        Me.cboval0.Items.Add("0.45")
        Me.cboval0.Items.Add("0.44")
        Me.cboval0.Items.Add("0.43")
        Me.cboval0.Items.Add("0.42")
        Me.cboval0.Items.Add("0.41")
        Me.cboval0.Items.Add("0.4")
        Me.cboval0.Items.Add("0.39")
        Me.cboval0.Items.Add("0.38")
        Me.cboval0.Items.Add("0.37")
        Me.cboval0.Items.Add("0.36")
        Me.cboval0.Items.Add("0.35")
        Me.cboval0.Items.Add("0.34")
        Me.cboval0.Items.Add("0.33")
        Me.cboval0.Items.Add("0.32")
        Me.cboval0.Items.Add("0.31")
        Me.cboval0.Items.Add("0.3")
        Me.cboval0.Items.Add("0.29")
        Me.cboval0.Items.Add("0.28")
        Me.cboval0.Items.Add("0.27")
        Me.cboval0.Items.Add("0.26")
        Me.cboval0.Items.Add("0.25")
        Me.cboval0.Items.Add("0.24")
        Me.cboval0.Items.Add("0.23")
        Me.cboval0.Items.Add("0.22")
        Me.cboval0.Items.Add("0.21")
        Me.cboval0.Items.Add("0.2")
        Me.cboval0.Items.Add("0.19")
        Me.cboval0.Items.Add("0.18")
        Me.cboval0.Items.Add("0.17")
        Me.cboval0.Items.Add("0.16")
        Me.cboval0.Items.Add("0.15")
        Me.cboval0.Items.Add("0.14")
        Me.cboval0.Items.Add("0.13")
        Me.cboval0.Items.Add("0.12")
        Me.cboval0.Items.Add("0.11")
        Me.cboval0.Items.Add("0.1")
        Me.cboval0.Items.Add("0.0001")
        Me.cboval0.Items.Add("0.5")

    End Sub

#End Region

    ''' <summary>
    ''' Chooses the layout from the primary screen's proportions. For example, 320 by 240 calls
    ''' LandScape and 240 by 320 calls Potrait.
    ''' </summary>
    Public Sub Loadcontrols()
        ' Any exception from either layout routine is caught and discarded, leaving the form as
        ' far as that routine got.
        Try
            If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then

                Call LandScape()
            Else
                ' A square screen matches neither test, so no layout routine runs.
                If Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height Then

                    Call Potrait()

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the screen for portrait. It first runs the options panel layout, then the designer
    ''' for the current form, then unit labels, then the shared keyboard and title panels, and
    ''' finally sets bool_Potrait.
    ''' </summary>
    Public Sub Potrait_resize()
        Options_panel_potrait()
        ' formid_elect chooses which form's portrait designer runs. An id matching no branch skips
        ' straight to Metric_US_DesignChange and the shared panels.
        If formid_elect = 448 Then
            frm4CableTension_DesignPR()
            Create_InplaceUC_LBox_PotR()
        ElseIf formid_elect = 449 Then
            frm4CableTension2_DesignPR()
            Create_InplaceUC_LBox_PotR()
        ElseIf formid_elect = 451 Then
            frm4BoardEtch_DesignPR()
            Create_InplaceUC_LBox_PotR()
        ElseIf formid_elect = 450 Then
            frm4CTRolEstim_DesignPR()
            Create_InplaceUC_LBox_PotR()
        ElseIf formid_elect = 456 Then
            frm4RFSigna_DesignPR()
            Create_InplaceUC_LBox_PotR()
        ElseIf formid_elect = 457 Then
            ' Id 457 is the only branch that runs its designer without calling
            ' Create_InplaceUC_LBox_PotR.
            frm4SPResistor_DesignPR()
        ElseIf formid_elect = 444 Then
            frm4Voltdrop_DesignPR()
            Create_InplaceUC_LBox_PotR()
        ElseIf formid_elect = 446 Then
            frm4WireTension_DesignPR()
            Create_InplaceUC_LBox_PotR()
        ElseIf formid_elect = 447 Then
            frm4WireTension2_DesignPR()
            Create_InplaceUC_LBox_PotR()
        End If
        ' Runs for every form id, after that form's controls have been placed by its designer.
        Metric_US_DesignChange()

        ' 
        ' Pnlkeybrdnew
        ' 
        Me.Controls.Add(Me.Pnlkeybrdnew)
        ' The keyboard panel and pnltitle use the same colour, in both orientations.
        Me.Pnlkeybrdnew.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.Pnlkeybrdnew.Controls.Add(Me.txtCommon)
        Me.Pnlkeybrdnew.Location = New System.Drawing.Point(0, 34)
        ' The panel starts at y 34, just below the 34-pixel-tall title strip, and is 242 by 208 in
        ' portrait.
        Me.Pnlkeybrdnew.Size = New System.Drawing.Size(242, 208)
        ' The keyboard panel is rebuilt hidden; it stays hidden until other code shows it.
        Me.Pnlkeybrdnew.Visible = False
        ' 
        ' txtCommon
        ' 
        Me.txtCommon.Location = New System.Drawing.Point(0, 4)
        Me.txtCommon.Multiline = True
        Me.txtCommon.Size = New System.Drawing.Size(240, 28)
        Me.txtCommon.Text = ""

        Me.pnltitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.pnltitle.Controls.Add(Me.tboxtitle)

        ' Unlike the landscape routine, this one sets only pnltitle's size, leaving its location
        ' and visibility as they already were.
        Me.pnltitle.Size = New System.Drawing.Size(240, 34)
        Me.Pnlkeybrdnew.Visible = False
        Me.tboxtitle.BackColor = System.Drawing.Color.Gainsboro
        Me.tboxtitle.ForeColor = System.Drawing.Color.Black
        ' 
        ' tboxtitle
        ' 
        Me.tboxtitle.Multiline = True
        ' The title box fills the whole 240 by 34 title strip, with its text centred.
        Me.tboxtitle.Size = New System.Drawing.Size(240, 34)
        Me.tboxtitle.Text = ""
        Me.tboxtitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Controls.Add(Me.pnltitle)

        ' These calls run only after the keyboard and title panels exist on the form.
        Potraitresize_Panelnokey()
        fun240N400()
        ' The flag is set last, so if any earlier call throws, bool_Potrait keeps its previous
        ' value.
        bool_Potrait = True
    End Sub
    ''' <summary>
    ''' Landscape counterpart of Potrait_resize. It uses the same formid_elect dispatch with the
    ''' landscape designers, a 320-wide keyboard panel, and a title strip that it places at (0, 0)
    ''' and hides.
    ''' </summary>
    Public Sub LandScape_resize()
        Options_panel_land()
        If formid_elect = 448 Then
            frm4CableTensionLAND_DesignLR()
            Create_InplaceUC_LBox_LandR()
        ElseIf formid_elect = 449 Then
            frm4CableTension2LAND_DesignLR()
            Create_InplaceUC_LBox_LandR()
        ElseIf formid_elect = 451 Then
            frm4BoardEtchLAND_DesignLR()
            Create_InplaceUC_LBox_LandR()
        ElseIf formid_elect = 450 Then
            frm4CTRolEstimLAND_DesignLR()
            Create_InplaceUC_LBox_LandR()
        ElseIf formid_elect = 456 Then
            frm4RFSignaLAND_DesignLR()
            Create_InplaceUC_LBox_LandR()
        ElseIf formid_elect = 457 Then
            ' As in portrait, id 457 runs its designer without creating the in-place list box.
            frm4SPResistorLAND_DesignLR()
        ElseIf formid_elect = 444 Then
            frm4VoltdropLAND_DesignLR()
            Create_InplaceUC_LBox_LandR()
        ElseIf formid_elect = 446 Then
            frm4WireTensionLAND_DesignLR()
            Create_InplaceUC_LBox_LandR()
        ElseIf formid_elect = 447 Then
            frm4WireTension2LAND_DesignLR()
            Create_InplaceUC_LBox_LandR()
        End If
        Metric_US_DesignChange()
        ' 
        ' Pnlkeybrdnew
        ' 
        Me.Controls.Add(Me.Pnlkeybrdnew)
        Me.Pnlkeybrdnew.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.Pnlkeybrdnew.Controls.Add(Me.txtCommon)
        Me.Pnlkeybrdnew.Location = New System.Drawing.Point(0, 34)
        ' In landscape the keyboard panel is 320 by 127, starting at y 34 below the title strip.
        Me.Pnlkeybrdnew.Size = New System.Drawing.Size(320, 127)
        Me.Pnlkeybrdnew.Visible = False
        ' 
        ' txtCommon
        ' 
        Me.txtCommon.Location = New System.Drawing.Point(0, 1)
        Me.txtCommon.Multiline = True
        Me.txtCommon.Size = New System.Drawing.Size(320, 28)
        Me.txtCommon.Text = ""

        Me.pnltitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.pnltitle.Controls.Add(Me.tboxtitle)
        Me.pnltitle.Location = New System.Drawing.Point(0, 0)
        Me.pnltitle.Size = New System.Drawing.Size(320, 34)
        ' Here pnltitle is explicitly placed at the origin and hidden, whereas the portrait
        ' routine leaves both settings alone.
        Me.pnltitle.Visible = False
        Me.tboxtitle.BackColor = System.Drawing.Color.Gainsboro
        Me.tboxtitle.ForeColor = System.Drawing.Color.Black
        ' 
        ' tboxtitle
        ' 
        Me.tboxtitle.Multiline = True
        Me.tboxtitle.Size = New System.Drawing.Size(320, 34)
        Me.tboxtitle.Text = ""
        Me.tboxtitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Controls.Add(Me.pnltitle)

        landscaperesize_Panelnokey()
        fun240N400Land()
        ' Set last, so an exception earlier in this routine leaves bool_LandScape unchanged.
        bool_LandScape = True
    End Sub
End Class

' Builds the calculator form's controls in one of three screen layouts: portrait, landscape or
' square. Each layout routine places the shared Yes/No options panel first. It then branches on
' formid_elect to a form-specific design routine and, for every form id except 457, to the
' matching in-place list box builder. Next it rewrites captions with unit names through
' Metric_US_DesignChange, and last it sizes the hidden keyboard-entry panel and the title panel
' for that layout's width. Controls_declaration creates the controls these routines place.
Imports System.Math

Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Sets caption text for the current form id. Input and output labels get a unit name from
    ''' arrUnitNamemetnus, and the txtlbl fields keep the same name without the unit. For ids 456
    ''' and 457, and for any id not listed, nothing changes. The array index follows each field's
    ''' position, with inputs first and outputs after. Index slots of fields that show no unit are
    ''' simply not read.
    ''' </summary>
    Public Sub Metric_US_DesignChange()
        If formid_elect = 448 Then


            ' Index 0 is this form's only input field. The output labels then take their units
            ' from index 3 onward.
            lblValues6.Text = "Length (" + arrUnitNamemetnus(0) + ")"
            txtlbl1 = "Length"
            lblValO1.Text = "Circular area "
            lblValO2.Text = "Total Weight of one foot of wire(s)"
            lblValO3.Text = "Maximum Pulling Tension (" + arrUnitNamemetnus(3) + ")"
            lblValO4.Text = "Maximum Pulling Length (" + arrUnitNamemetnus(4) + ")"
            ' Form 448 matches form 446 except for this extra Reel Tension output at index 5,
            ' which moves Pulling Tension to index 6.
            lblValO5.Text = "Reel Tension (" + arrUnitNamemetnus(5) + ")"
            lblValO6.Text = "Pulling Tension (" + arrUnitNamemetnus(6) + ")"

        ElseIf formid_elect = 449 Then
            lblValues1.Text = "Tension into sheave "
            txtlbl1 = "Tension into sheave"
            lblValO1.Text = "Tension out of sheave "
            lblValO2.Text = "Sidewall Pressure (" + arrUnitNamemetnus(2) + ")"
            lblValO3.Text = "Max. allowed Sidewall Pressure (" + arrUnitNamemetnus(3) + ")"

        ElseIf formid_elect = 451 Then
            ' Worked index example: inputs take slots 0 to 2 (width at 1, height at 2). The
            ' unitless Effective Dielectric Constant output leaves slot 3 unused, so the later
            ' outputs read 4, 5 and 6.
            lblValues2.Text = "Dielectric Constant"
            lblValues3.Text = "Trace Run Width (" + arrUnitNamemetnus(1) + ")"
            lblValues4.Text = "Substrate Height (" + arrUnitNamemetnus(2) + ")"
            txtlbl1 = "Dielectric Constant"
            txtlbl2 = "Trace Run Width"
            txtlbl3 = "Substrate Height"
            lblValO1.Text = "Effective Dielectric Constant"
            lblValO2.Text = "Effective Trace Run Width (" + arrUnitNamemetnus(4) + ")"
            lblValO3.Text = "Effective Substrate Height (" + arrUnitNamemetnus(5) + ")"
            lblValO4.Text = "Impedance (" + arrUnitNamemetnus(6) + ")"
        ElseIf formid_elect = 450 Then

            lblValues6.Text = "Height to roller (" + arrUnitNamemetnus(0) + ")"
            lblValues7.Text = "Tension for roller section"
            txtlbl1 = "Height to roller"
            txtlbl2 = "Tension for roller section"

            ' The two inputs use slots 0 and 1, so the first output reads slot 2.
            lblValO1.Text = "Dist. bet. rollers (" + arrUnitNamemetnus(2) + ")"

        ElseIf formid_elect = 456 Then
        ElseIf formid_elect = 457 Then
        ElseIf formid_elect = 444 Then
            lblValues4.Text = "1-way circuit length (" + arrUnitNamemetnus(0) + ")"
            lblValues5.Text = "Enter Load (" + arrUnitNamemetnus(1) + ")"
            txtlbl1 = "1-way circuit length"
            txtlbl2 = "Enter Load"
            lblValO1.Text = "Voltage drop (" + arrUnitNamemetnus(2) + ")"
            lblValO2.Text = "Circuit load end Voltage"
            lblValO3.Text = "cma of conductor"
            lblValO4.Text = "Voltage drop (%)"
        ElseIf formid_elect = 446 Then

            ' Has the same captions as form 448 but without Reel Tension, so Pulling Tension reads
            ' slot 5 here instead of 6.
            lblValues6.Text = "Length (" + arrUnitNamemetnus(0) + ")"
            txtlbl1 = "Length"
            lblValO1.Text = "Circular area "
            lblValO2.Text = "Total Weight of one foot of wire(s)"
            lblValO3.Text = "Maximum Pulling Tension (" + arrUnitNamemetnus(3) + ")"
            lblValO4.Text = "Maximum Pulling Length (" + arrUnitNamemetnus(4) + ")"
            lblValO5.Text = "Pulling Tension (" + arrUnitNamemetnus(5) + ")"

        ElseIf formid_elect = 447 Then
            ' Four inputs take slots 0 to 3. The unitless first and fourth inputs get no suffix,
            ' and the three outputs read slots 4 to 6.
            lblValues1.Text = "Tension at feeding end straight section"
            lblValues2.Text = "Total angle of bend (" + arrUnitNamemetnus(1) + ")"
            lblValues3.Text = "Radius of bend (" + arrUnitNamemetnus(2) + ")"
            lblValues4.Text = "Tension at pulling end straight section"
            txtlbl1 = "Tension at feeding end straight section"
            txtlbl2 = "Total angle of bend"
            txtlbl3 = "Radius of bend"
            txtlbl4 = "Tension at pulling end straight section"
            lblValO1.Text = "Total Tension (" + arrUnitNamemetnus(4) + ")"
            lblValO2.Text = "Sidewall Pressure (" + arrUnitNamemetnus(5) + ")"
            lblValO3.Text = "Max. allowed Sidewall Pressure (" + arrUnitNamemetnus(6) + ")"
        End If

    End Sub
    ''' <summary>
    ''' Portrait layout, 240 pixels wide. The options panel is placed first, then the form-specific
    ''' design and list box. Unit captions, the keyboard panel and the title panel follow, and the
    ''' portrait flag is set last.
    ''' </summary>
    Public Sub Potrait()


        ' Runs before the form's design routine, so the options panel is already in Panelscroll1
        ' when the form controls are added.
        Call Options_panel_potrait()
        If formid_elect = 448 Then
            Call frm4CableTension_Design()
            Call Create_InplaceUC_LBox_Pot()
        ElseIf formid_elect = 449 Then
            Call frm4CableTension2_Design()
            Call Create_InplaceUC_LBox_Pot()
        ElseIf formid_elect = 451 Then
            Call frm4BoardEtch_Design()
            Call Create_InplaceUC_LBox_Pot()
        ElseIf formid_elect = 450 Then
            Call frm4CTRolEstim_Design()
            Call Create_InplaceUC_LBox_Pot()
        ElseIf formid_elect = 456 Then
            Call frm4RFSigna_Design()
            Call Create_InplaceUC_LBox_Pot()
        ElseIf formid_elect = 457 Then
            ' Form 457 gets a design routine but no in-place list box, and the same holds in the
            ' landscape and square layouts.
            Call frm4SPResistor_Design()

        ElseIf formid_elect = 444 Then
            Call frm4Voltdrop_Design()
            Call Create_InplaceUC_LBox_Pot()
        ElseIf formid_elect = 446 Then
            Call frm4WireTension_Design()
            Call Create_InplaceUC_LBox_Pot()
        ElseIf formid_elect = 447 Then
            Call frm4WireTension2_Design()
            Call Create_InplaceUC_LBox_Pot()

        End If

        ' Runs after the design call, so these unit-bearing captions are the last text this
        ' routine writes to the labels.
        Call Metric_US_DesignChange()
        ' The keyboard panel goes straight on the form, not into Panelscroll1, so it does not
        ' scroll with the inputs. A WinForms control has one parent, so adding it here moves it
        ' from any earlier container.
        Me.Controls.Add(Pnlkeybrdnew)
        Pnlkeybrdnew.BackColor = Color.FromArgb(CType(82, Byte), CType(118, Byte), CType(135, Byte))
        Pnlkeybrdnew.Controls.Add(txtCommon)
        ' y=34 puts the panel directly under the 34-pixel-high title panel, so it spans y=34 to
        ' y=242 in portrait.
        Pnlkeybrdnew.Location = New System.Drawing.Point(0, 34)
        Pnlkeybrdnew.Size = New System.Drawing.Size(242, 208)
        Pnlkeybrdnew.Visible = False
        txtCommon.Location = New System.Drawing.Point(0, 4)
        txtCommon.Multiline = True

        txtCommon.Size = New System.Drawing.Size(240, 28)
        txtCommon.Text = ""

        ' No Location is set for the title panel in portrait, so it keeps whatever position it
        ' already had. Its visibility is also left unchanged, while the landscape layout sets
        ' both.
        pnltitle.BackColor = Color.FromArgb(CType(82, Byte), CType(118, Byte), CType(135, Byte))

        pnltitle.Controls.Add(tboxtitle)
        pnltitle.Size = New System.Drawing.Size(240, 34)
        Pnlkeybrdnew.Visible = False

        tboxtitle.BackColor = System.Drawing.Color.Gainsboro
        tboxtitle.ForeColor = System.Drawing.Color.Black
        tboxtitle.Multiline = True

        tboxtitle.Size = New System.Drawing.Size(240, 34)
        tboxtitle.Text = ""
        tboxtitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        Me.Controls.Add(pnltitle)
        ' The call the trailing note refers to. It comes after the title panel is added to the
        ' form.
        Potrait_Panelnokey() '             for No  option
        Call fun240N400()
        ' The flag is set only at the very end, after every layout step has run.
        bool_Potrait = True
    End Sub
    ''' <summary>
    ''' Landscape layout, 320 pixels wide. It follows the same order as Potrait but calls the LAND
    ''' design routines and the landscape list box and options builders.
    ''' </summary>
    Public Sub LandScape()

        Call Options_panel_land()
        If formid_elect = 448 Then
            Call frm4CableTensionLAND_Design()
            Call Create_InplaceUC_LBox_Land()
        ElseIf formid_elect = 449 Then
            Call frm4CableTension2LAND_Design()
            Call Create_InplaceUC_LBox_Land()
        ElseIf formid_elect = 451 Then
            Call frm4BoardEtchLAND_Design()
            Call Create_InplaceUC_LBox_Land()
        ElseIf formid_elect = 450 Then
            Call frm4CTRolEstimLAND_Design()
            Call Create_InplaceUC_LBox_Land()
        ElseIf formid_elect = 456 Then
            Call frm4RFSignaLAND_Design()
            Call Create_InplaceUC_LBox_Land()
        ElseIf formid_elect = 457 Then
            Call frm4SPResistorLAND_Design()

        ElseIf formid_elect = 444 Then
            Call frm4VoltdropLAND_Design()
            Call Create_InplaceUC_LBox_Land()
        ElseIf formid_elect = 446 Then
            Call frm4WireTensionLAND_Design()
            Call Create_InplaceUC_LBox_Land()
        ElseIf formid_elect = 447 Then
            Call frm4WireTension2LAND_Design()
            Call Create_InplaceUC_LBox_Land()

        End If


        Call Metric_US_DesignChange()
        Me.Controls.Add(Pnlkeybrdnew)
        Pnlkeybrdnew.BackColor = Color.FromArgb(CType(82, Byte), CType(118, Byte), CType(135, Byte))
        Pnlkeybrdnew.Controls.Add(txtCommon)
        Pnlkeybrdnew.Location = New System.Drawing.Point(0, 34)
        ' The panel is 127 pixels high, so below the title it reaches y=161. That is shorter than
        ' portrait's 208, and txtCommon sits 1 pixel from the top instead of 4.
        Pnlkeybrdnew.Size = New System.Drawing.Size(320, 127)
        Pnlkeybrdnew.Visible = False
        txtCommon.Location = New System.Drawing.Point(0, 1)
        txtCommon.Multiline = True


        txtCommon.Size = New System.Drawing.Size(320, 28)
        txtCommon.Text = ""

        pnltitle.BackColor = Color.FromArgb(CType(82, Byte), CType(118, Byte), CType(135, Byte))

        pnltitle.Controls.Add(tboxtitle)
        ' Unlike portrait, the title panel here is pinned to the form's top-left corner and
        ' hidden.
        pnltitle.Location = New System.Drawing.Point(0, 0)
        pnltitle.Size = New System.Drawing.Size(320, 34)
        pnltitle.Visible = False

        tboxtitle.BackColor = System.Drawing.Color.Gainsboro
        tboxtitle.ForeColor = System.Drawing.Color.Black
        tboxtitle.Multiline = True

        tboxtitle.Size = New System.Drawing.Size(320, 34)
        tboxtitle.Text = ""
        tboxtitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        Me.Controls.Add(pnltitle)

        landscape_Panelnokey() '             for No  option
        ' Plays the same role in this layout as fun240N400 does in Potrait, and is followed by the
        ' landscape flag.
        Call fun240N400Land()
        bool_LandScape = True
    End Sub
    ''' <summary>
    ''' Square layout, about 224 pixels wide, built in the same order as the other two. It ends
    ''' after sqare_Panelnokey: no fun240N400-style call follows and no layout flag is set.
    ''' </summary>
    Sub Loadcontrols_Square()
        Call Options_panel_square()
        If formid_elect = 448 Then
            Call frm4CableTensionSQR_Design()
            Call Create_InplaceUC_LBox_Sqr()
        ElseIf formid_elect = 449 Then
            Call frm4CableTension2SQR_Design()
            Call Create_InplaceUC_LBox_Sqr()
        ElseIf formid_elect = 451 Then
            Call frm4BoardEtchSQR_Design()
            Call Create_InplaceUC_LBox_Sqr()
        ElseIf formid_elect = 450 Then
            Call frm4CTRolEstimSQR_Design()
            Call Create_InplaceUC_LBox_Sqr()
        ElseIf formid_elect = 456 Then
            Call frm4RFSignaSQR_Design()
            Call Create_InplaceUC_LBox_Sqr()
        ElseIf formid_elect = 457 Then
            Call frm4SPResistorSQR_Design()

        ElseIf formid_elect = 444 Then
            Call frm4VoltdropSQR_Design()
            Call Create_InplaceUC_LBox_Sqr()
        ElseIf formid_elect = 446 Then
            Call frm4WireTensionSQR_Design()
            Call Create_InplaceUC_LBox_Sqr()
        ElseIf formid_elect = 447 Then
            Call frm4WireTension2SQR_Design()
            Call Create_InplaceUC_LBox_Sqr()

        End If

        ' As in the other layouts, captions are applied only after the square design routine has
        ' run.
        Call Metric_US_DesignChange()
        Me.Controls.Add(Pnlkeybrdnew)
        Pnlkeybrdnew.BackColor = Color.FromArgb(CType(82, Byte), CType(118, Byte), CType(135, Byte))
        Pnlkeybrdnew.Controls.Add(txtCommon)
        Pnlkeybrdnew.Location = New System.Drawing.Point(0, 34)
        ' The keyboard panel is 226 wide, while txtCommon and the title controls are 224 wide.
        Pnlkeybrdnew.Size = New System.Drawing.Size(226, 128)

        Pnlkeybrdnew.Visible = False
        txtCommon.Location = New System.Drawing.Point(0, 1)
        txtCommon.Multiline = True


        txtCommon.Size = New System.Drawing.Size(224, 28)
        txtCommon.Text = ""

        pnltitle.BackColor = Color.FromArgb(CType(82, Byte), CType(118, Byte), CType(135, Byte))

        pnltitle.Controls.Add(tboxtitle)

        ' The title panel gets a size but no Location or Visible setting, so both stay as they
        ' were before this call.
        pnltitle.Size = New System.Drawing.Size(224, 34)



        Pnlkeybrdnew.Visible = False

        tboxtitle.BackColor = System.Drawing.Color.Gainsboro
        tboxtitle.ForeColor = System.Drawing.Color.Black
        tboxtitle.Multiline = True

        tboxtitle.Size = New System.Drawing.Size(224, 34)
        tboxtitle.Text = ""
        tboxtitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center

        Me.Controls.Add(pnltitle)

        ' This is the last step, so the no-option panel is built after the title panel is on the
        ' form.
        sqare_Panelnokey()   '             for No  option    
    End Sub

    ''' <summary>
    ''' Assigns a new instance to every shared control field. Calling it again replaces the fields
    ''' with fresh controls, while controls added earlier stay in their old containers, so it
    ''' belongs before any layout routine.
    ''' </summary>
    Sub Controls_declaration()
        MainMenu1 = New MainMenu
        MenuItem1 = New MenuItem
        MenuItem2 = New MenuItem
        MenuItem3 = New MenuItem
        MenuItem5 = New MenuItem
        Pnlkeybrdnew = New Panel
        txtCommon = New TextBox
        pnltitle = New Panel
        tboxtitle = New TextBox
        Panel6 = New Panel
        Panel18 = New Panel
        Panelsave = New Panel
        Label2 = New Label
        TextBox3 = New TextBox
        Buttonsave = New Button
        Buttoncancel = New Button
        ' A second set of save-panel controls with underscore names is created next to the first
        ' set. None of the layout routines here place them.
        Panel_6 = New Panel
        Panel_18 = New Panel
        Panel_save = New Panel
        Label_2 = New Label
        TextBox_3 = New TextBox
        Button_save = New Button
        Button_cancel = New Button
        pnl_options = New Panel
        OptionCan = New Button
        OptionOK = New Button
        option_n = New RadioButton
        option_y = New RadioButton
        lblshowpnl = New Label
        Panel4lst = New Panel
        lstbox = New ListBox

    End Sub
    ''' <summary>
    ''' Fills the hidden options panel with a title label above stacked Yes (y=32) and No (y=64)
    ''' radio buttons, and OK and Cancel buttons at y=96, inside a 216x122 panel.
    ''' </summary>
    Public Sub Options_panel_potrait()

        ' The panel goes into Panelscroll1, unlike the keyboard and title panels, which are added
        ' to the form directly.
        Me.Panelscroll1.Controls.Add(pnl_options)

        pnl_options.BackColor = System.Drawing.Color.White
        pnl_options.Controls.Add(OptionCan)
        pnl_options.Controls.Add(OptionOK)
        pnl_options.Controls.Add(option_n)
        pnl_options.Controls.Add(option_y)
        pnl_options.Controls.Add(lblshowpnl)
        ' With x=9 and width 216, the panel ends at x=225, inside the 240-pixel portrait width.
        pnl_options.Location = New System.Drawing.Point(9, 80)
        pnl_options.Size = New System.Drawing.Size(216, 122)
        pnl_options.Visible = False
        OptionCan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        OptionCan.Location = New System.Drawing.Point(112, 96)

        OptionCan.Text = "Cancel"
        OptionOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        OptionOK.Location = New System.Drawing.Point(32, 96)

        OptionOK.Text = "OK"
        option_n.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        option_n.Location = New System.Drawing.Point(80, 64)
        option_n.Size = New System.Drawing.Size(82, 20)

        option_n.Text = "No"
        option_y.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)

        option_y.Location = New System.Drawing.Point(80, 32)
        option_y.Size = New System.Drawing.Size(82, 20)

        option_y.Text = "Yes"
        lblshowpnl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        lblshowpnl.ForeColor = System.Drawing.Color.Navy
        lblshowpnl.Location = New System.Drawing.Point(20, 8)
        lblshowpnl.Size = New System.Drawing.Size(192, 20)

        lblshowpnl.Text = "Show Input Panel on Focus"

    End Sub
    ''' <summary>
    ''' Lays out the same options controls for landscape. The panel is wider and shorter (260x110),
    ''' the radio buttons move right to x=104, and OK and Cancel rise to y=80.
    ''' </summary>
    Public Sub Options_panel_land()

        Me.Panelscroll1.Controls.Add(pnl_options)

        pnl_options.BackColor = System.Drawing.Color.White
        pnl_options.Controls.Add(OptionCan)
        pnl_options.Controls.Add(OptionOK)
        pnl_options.Controls.Add(option_n)
        pnl_options.Controls.Add(option_y)
        pnl_options.Controls.Add(lblshowpnl)
        ' With x=24 and width 260, the panel ends at x=284, inside the 320-pixel landscape width.
        pnl_options.Location = New System.Drawing.Point(24, 36)
        pnl_options.Size = New System.Drawing.Size(260, 110)
        pnl_options.Visible = False
        OptionCan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        OptionCan.Location = New System.Drawing.Point(144, 80)

        OptionCan.Text = "Cancel"
        OptionOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        OptionOK.Location = New System.Drawing.Point(40, 80)

        OptionOK.Text = "OK"
        option_n.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        option_n.Location = New System.Drawing.Point(104, 56)
        option_n.Size = New System.Drawing.Size(82, 20)

        option_n.Text = "No"
        option_y.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)

        option_y.Location = New System.Drawing.Point(104, 32)
        option_y.Size = New System.Drawing.Size(82, 20)

        option_y.Text = "Yes"
        lblshowpnl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        lblshowpnl.ForeColor = System.Drawing.Color.Navy
        lblshowpnl.Location = New System.Drawing.Point(40, 8)
        lblshowpnl.Size = New System.Drawing.Size(192, 20)

        lblshowpnl.Text = "Show Input Panel on Focus"
    End Sub
    ''' <summary>
    ''' Square layout of the options panel, at 202x86, the smallest of the three. Yes and No sit
    ''' side by side on one row at y=32 rather than stacked, so OK and Cancel fit at y=64.
    ''' </summary>
    Public Sub Options_panel_square()
        Me.Panelscroll1.Controls.Add(pnl_options)
        pnl_options.BackColor = System.Drawing.Color.White
        pnl_options.Controls.Add(OptionCan)
        pnl_options.Controls.Add(OptionOK)
        pnl_options.Controls.Add(option_n)
        pnl_options.Controls.Add(option_y)
        pnl_options.Controls.Add(lblshowpnl)
        pnl_options.Location = New System.Drawing.Point(11, 58)
        pnl_options.Size = New System.Drawing.Size(202, 86)
        pnl_options.Visible = False
        OptionCan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        OptionCan.Location = New System.Drawing.Point(112, 64)

        OptionCan.Text = "Cancel"
        OptionOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        OptionOK.Location = New System.Drawing.Point(32, 64)

        OptionOK.Text = "OK"
        option_n.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' No sits to the right of Yes (x=112 against x=40). It is 24 pixels high, where the other
        ' layouts use 20.
        option_n.Location = New System.Drawing.Point(112, 32)
        option_n.Size = New System.Drawing.Size(82, 24)

        option_n.Text = "No"
        option_y.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        option_y.Location = New System.Drawing.Point(40, 32)
        option_y.Size = New System.Drawing.Size(82, 20)

        option_y.Text = "Yes"
        lblshowpnl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        lblshowpnl.ForeColor = System.Drawing.Color.Navy
        lblshowpnl.Location = New System.Drawing.Point(8, 6)
        lblshowpnl.Size = New System.Drawing.Size(190, 20)

        lblshowpnl.Text = "Show Input Panel on Focus"
    End Sub

End Class

' Builds the form's on-screen layout for three screen shapes (portrait, landscape and square, each
' portrait and landscape also having a resize variant) and fills the lookup combo boxes used by
' some of the form variants. Every layout entry point follows the same order: build the options
' panel for that shape, pick a design routine by the shared field formid_elect (858, 862, 860,
' 863, 861 or 864), usually create the in-place list box for that shape, run
' Metric_US_DesignChange, then size the shared keyboard panel Pnlkeybrdnew (holding txtCommon) and
' title panel pnltitle (holding tboxtitle), and finish with a shape-specific no-key panel routine.
' The portrait and landscape paths also set bool_Potrait or bool_LandScape, while the square path
' sets neither. The fill routines only append items, so each should run once per combo box unless
' the items are cleared elsewhere.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out the form for portrait on first load. The id-specific design has to run before the
    ''' shared keyboard and title panels are configured, because those steps come last and do not
    ''' depend on which design ran.
    ''' </summary>
    Public Sub Potrait()

        Options_panel_potrait()

        ' The five ids 858, 862, 860, 863 and 861 each call their own design routine and then the
        ' same portrait list-box builder. An id outside the six listed skips all design work, but
        ' the shared panel setup below still runs.
        If formid_elect = 858 Then

            Auto1_design()

            Create_InplaceUC_LBox_Pot()
        ElseIf formid_elect = 862 Then

            Auto2_design()

            Create_InplaceUC_LBox_Pot()
        ElseIf formid_elect = 860 Then

            Auto3_design()

            Create_InplaceUC_LBox_Pot()
        ElseIf formid_elect = 863 Then

            Auto4_design()

            Create_InplaceUC_LBox_Pot()

        ElseIf formid_elect = 861 Then

            Auto5_design()

            Create_InplaceUC_LBox_Pot()
        ElseIf formid_elect = 864 Then

            ' For id 864, this path builds only the resistor design and does not call
            ' Create_InplaceUC_LBox_Pot, unlike the other five ids and unlike Potrait_resize.
            frm4SPResistor_Design()

        End If
        ' Runs on every path, including unmatched ids, and only after the id-specific design call
        ' has finished.
        Metric_US_DesignChange()

        Me.Controls.Add(Pnlkeybrdnew)
        Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)
        Pnlkeybrdnew.Controls.Add(txtCommon)
        ' The Y offset of 34 equals the title panel height set below, so the keyboard panel starts
        ' directly under the 34-pixel title strip. The panel is 242 wide against the 240-wide
        ' title and text boxes.
        Pnlkeybrdnew.Location = New Point(0, 34)
        Pnlkeybrdnew.Size = New Size(242, 208)
        Pnlkeybrdnew.Visible = False

        ' txtCommon is a child of Pnlkeybrdnew, so (0, 4) is relative to the keyboard panel and
        ' not to the form. The box is 28 high at the top of the 208-high panel.
        txtCommon.Location = New Point(0, 4)
        txtCommon.Multiline = True
        txtCommon.Size = New Size(240, 28)
        txtCommon.Text = ""

        ' Portrait does not set pnltitle's Location or Visible, so whatever values it already had
        ' are kept. It uses the same colour as the keyboard panel.
        pnltitle.BackColor = Color.FromArgb(82, 118, 135)
        pnltitle.Controls.Add(tboxtitle)
        pnltitle.Size = New Size(240, 34)

        Pnlkeybrdnew.Visible = False

        tboxtitle.BackColor = Color.Gainsboro
        tboxtitle.ForeColor = Color.Black
        tboxtitle.Multiline = True
        ' tboxtitle is the same 240 by 34 as its parent panel, so it fills the title strip
        ' completely.
        tboxtitle.Size = New Size(240, 34)
        tboxtitle.Text = ""
        tboxtitle.TextAlign = HorizontalAlignment.Center
        Me.Controls.Add(pnltitle)

        ' The shape-specific routines at the end run after both shared panels have been added to
        ' Me.Controls.
        Potrait_Panelnokey()
        fun240N400()
        ' Marks that the portrait layout has been applied. Nothing in this file resets this flag
        ' or bool_LandScape.
        bool_Potrait = True


    End Sub
    ''' <summary>
    ''' Portrait layout for a resize, using the PR design variants and Create_InplaceUC_LBox_PotR.
    ''' The shared panel geometry is identical to Potrait, and the call at the end is
    ''' Potraitresize_Panelnokey instead of Potrait_Panelnokey.
    ''' </summary>
    Public Sub Potrait_resize()


        Options_panel_potrait()
        If formid_elect = 858 Then

            Auto1_designPR()

            Create_InplaceUC_LBox_PotR()
        ElseIf formid_elect = 862 Then

            Auto2_designPR()

            Create_InplaceUC_LBox_PotR()
        ElseIf formid_elect = 860 Then

            Auto3_designPR()

            Create_InplaceUC_LBox_PotR()
        ElseIf formid_elect = 863 Then

            Auto4_designPR()

            Create_InplaceUC_LBox_PotR()

        ElseIf formid_elect = 861 Then

            Auto5_designPR()

            Create_InplaceUC_LBox_PotR()
        ElseIf formid_elect = 864 Then

            frm4SPResistor_DesignPR()

            ' Unlike the other portrait and landscape paths here, the resize path also builds the
            ' in-place list box for id 864.
            Create_InplaceUC_LBox_PotR()
        End If
        Metric_US_DesignChange()

        Me.Controls.Add(Pnlkeybrdnew)
        Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)
        Pnlkeybrdnew.Controls.Add(txtCommon)
        Pnlkeybrdnew.Location = New Point(0, 34)
        Pnlkeybrdnew.Size = New Size(242, 208)
        Pnlkeybrdnew.Visible = False

        txtCommon.Location = New Point(0, 4)
        txtCommon.Multiline = True
        txtCommon.Size = New Size(240, 28)
        txtCommon.Text = ""

        pnltitle.BackColor = Color.FromArgb(82, 118, 135)
        pnltitle.Controls.Add(tboxtitle)
        pnltitle.Size = New Size(240, 34)

        Pnlkeybrdnew.Visible = False

        tboxtitle.BackColor = Color.Gainsboro
        tboxtitle.ForeColor = Color.Black
        tboxtitle.Multiline = True
        tboxtitle.Size = New Size(240, 34)
        tboxtitle.Text = ""
        tboxtitle.TextAlign = HorizontalAlignment.Center
        Me.Controls.Add(pnltitle)

        Potraitresize_Panelnokey()
        fun240N400()
        bool_Potrait = True
    End Sub

    ''' <summary>
    ''' Landscape counterpart of Potrait. It uses the LAND design variants and
    ''' Create_InplaceUC_LBox_Land, and gives the shared panels a wider, shorter geometry.
    ''' </summary>
    Public Sub LandScape()

        Options_panel_land()
        If formid_elect = 858 Then

            Auto1_designLAND()

            Create_InplaceUC_LBox_Land()
        ElseIf formid_elect = 862 Then

            Auto2_designLAND()

            Create_InplaceUC_LBox_Land()
        ElseIf formid_elect = 860 Then

            Auto3_designLAND()

            Create_InplaceUC_LBox_Land()
        ElseIf formid_elect = 863 Then

            Auto4_designLAND()

            Create_InplaceUC_LBox_Land()
        ElseIf formid_elect = 861 Then

            Auto5_designLAND()

            Create_InplaceUC_LBox_Land()
        ElseIf formid_elect = 864 Then

            frm4SPResistorLAND_Design()

        End If
        Metric_US_DesignChange()


        Me.Controls.Add(Pnlkeybrdnew)
        Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)
        Pnlkeybrdnew.Controls.Add(txtCommon)
        Pnlkeybrdnew.Location = New Point(0, 34)
        ' The keyboard panel becomes 320 by 127, against 242 by 208 in portrait. It still starts
        ' at Y 34, below the title strip's height.
        Pnlkeybrdnew.Size = New Size(320, 127)
        Pnlkeybrdnew.Visible = False
        ' The text box sits at Y 1 here instead of 4 and spans the full 320-pixel width of its
        ' panel.
        txtCommon.Location = New Point(0, 1)
        txtCommon.Multiline = True
        txtCommon.Size = New Size(320, 28)
        txtCommon.Text = ""
        pnltitle.BackColor = Color.FromArgb(82, 118, 135)
        pnltitle.Controls.Add(tboxtitle)
        ' Only the landscape paths pin the title panel to the form's top-left corner and hide it.
        pnltitle.Location = New Point(0, 0)
        pnltitle.Size = New Size(320, 34)
        pnltitle.Visible = False

        tboxtitle.BackColor = Color.Gainsboro
        tboxtitle.ForeColor = Color.Black
        tboxtitle.Multiline = True
        tboxtitle.Size = New Size(320, 34)
        tboxtitle.Text = ""
        tboxtitle.TextAlign = HorizontalAlignment.Center
        Me.Controls.Add(pnltitle)
        landscape_Panelnokey()
        fun240N400Land()
        ' The landscape counterpart of the portrait flag. fun240N400Land is called just before it,
        ' in place of fun240N400.
        bool_LandScape = True
    End Sub

    ''' <summary>
    ''' Landscape layout for a resize. It uses the LR design variants and
    ''' Create_InplaceUC_LBox_LandR, and ends with landscaperesize_Panelnokey. For id 864 it builds
    ''' only the resistor design, with no list box.
    ''' </summary>
    Public Sub LandScape_resize()

        Options_panel_land()
        If formid_elect = 858 Then

            Auto1_designLR()

            Create_InplaceUC_LBox_LandR()
        ElseIf formid_elect = 862 Then

            Auto2_designLR()

            Create_InplaceUC_LBox_LandR()
        ElseIf formid_elect = 860 Then

            Auto3_designLR()

            Create_InplaceUC_LBox_LandR()
        ElseIf formid_elect = 863 Then

            Auto4_designLR()

            Create_InplaceUC_LBox_LandR()
        ElseIf formid_elect = 861 Then

            Auto5_designLR()

            Create_InplaceUC_LBox_LandR()
        ElseIf formid_elect = 864 Then

            frm4SPResistorLAND_DesignLR()


        End If
        Metric_US_DesignChange()

        Me.Controls.Add(Pnlkeybrdnew)
        Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)
        Pnlkeybrdnew.Controls.Add(txtCommon)
        Pnlkeybrdnew.Location = New Point(0, 34)
        Pnlkeybrdnew.Size = New Size(320, 127)
        Pnlkeybrdnew.Visible = False
        txtCommon.Location = New Point(0, 1)
        txtCommon.Multiline = True
        txtCommon.Size = New Size(320, 28)
        txtCommon.Text = ""

        pnltitle.BackColor = Color.FromArgb(82, 118, 135)
        pnltitle.Controls.Add(tboxtitle)
        pnltitle.Location = New Point(0, 0)
        pnltitle.Size = New Size(320, 34)
        pnltitle.Visible = False

        tboxtitle.BackColor = Color.Gainsboro
        tboxtitle.ForeColor = Color.Black
        tboxtitle.Multiline = True
        tboxtitle.Size = New Size(320, 34)
        tboxtitle.Text = ""
        tboxtitle.TextAlign = HorizontalAlignment.Center
        Me.Controls.Add(pnltitle)
        landscaperesize_Panelnokey()


        fun240N400Land()
        bool_LandScape = True
    End Sub

    ''' <summary>
    ''' Square layout. It follows the same dispatch pattern with the SQR variants, but sets no
    ''' orientation flag and calls neither fun240N400 routine.
    ''' </summary>
    Public Sub Loadcontrols_Square()
        Options_panel_square()
        If formid_elect = 858 Then

            Auto1_designSQR()

            Create_InplaceUC_LBox_Sqr()

        ElseIf formid_elect = 862 Then

            Auto2_designSQR()

            Create_InplaceUC_LBox_Sqr()

        ElseIf formid_elect = 860 Then

            Auto3_designSQR()

            Create_InplaceUC_LBox_Sqr()

        ElseIf formid_elect = 863 Then

            Auto4_designSQR()

            Create_InplaceUC_LBox_Sqr()

        ElseIf formid_elect = 861 Then

            Auto5_designSQR()

            Create_InplaceUC_LBox_Sqr()

        ElseIf formid_elect = 864 Then

            frm4SPResistorSQR_Design()

        End If

        Metric_US_DesignChange()

        Me.Controls.Add(Pnlkeybrdnew)
        Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)
        Pnlkeybrdnew.Controls.Add(txtCommon)
        Pnlkeybrdnew.Location = New Point(0, 34)
        ' The square keyboard panel is 226 by 128, while the text and title boxes are 224 wide.
        Pnlkeybrdnew.Size = New Size(226, 128)
        Pnlkeybrdnew.Visible = False

        txtCommon.Location = New Point(0, 1)
        txtCommon.Multiline = True
        txtCommon.Size = New Size(224, 28)
        txtCommon.Text = ""

        pnltitle.BackColor = Color.FromArgb(82, 118, 135)
        pnltitle.Controls.Add(tboxtitle)
        ' As in portrait, the title panel's Location and Visible are left unchanged here.
        pnltitle.Size = New Size(224, 34)

        Pnlkeybrdnew.Visible = False

        tboxtitle.BackColor = Color.Gainsboro
        tboxtitle.ForeColor = Color.Black
        tboxtitle.Multiline = True
        tboxtitle.Size = New Size(224, 34)
        tboxtitle.Text = ""
        tboxtitle.TextAlign = HorizontalAlignment.Center
        Me.Controls.Add(pnltitle)
        sqare_Panelnokey()
    End Sub

    ''' <summary>
    ''' Fills only cboval0, with 13 scale names, and has no paired value list. Because Items.Add
    ''' appends, calling this twice without clearing lists every entry twice.
    ''' </summary>
    Public Sub auto2_fill()
        cboval0.Items.Add("Eighth")
        cboval0.Items.Add("Large")
        cboval0.Items.Add("Mid")
        cboval0.Items.Add("Plastic 24")
        cboval0.Items.Add("Plastic 25")
        cboval0.Items.Add("Plastic 32")
        cboval0.Items.Add("Slot 32")
        cboval0.Items.Add("Small")
        cboval0.Items.Add("Diecast 50")
        cboval0.Items.Add("Slot 64")
        cboval0.Items.Add("Diecast 72")
        cboval0.Items.Add("Slot HO")
        cboval0.Items.Add("Other")

    End Sub
    ''' <summary>
    ''' Fills two parallel lists of five entries each. cboval0 holds surface names and ComboBox1
    ''' holds a number at the same index.
    ''' </summary>
    Sub auto4_fill()
        cboval0.Items.Add("Plastic")
        cboval0.Items.Add("Rubber Lined")
        cboval0.Items.Add("New Steel")
        cboval0.Items.Add("Old Steel")
        cboval0.Items.Add("Corroded Steel")

        ' The value "120" appears twice on purpose in the sense of position: entries 1 and 2
        ' (zero-based) are both 120, so index 2 still lines up with "New Steel" and index 4 ("80")
        ' with "Corroded Steel".
        ComboBox1.Items.Add("150")
        ComboBox1.Items.Add("120")
        ComboBox1.Items.Add("120")
        ComboBox1.Items.Add("105")
        ComboBox1.Items.Add("80")
    End Sub
    ''' <summary>
    ''' Fills two pairs of parallel lists. cboval0 and ComboBox1 each get 64 entries, and cboval1
    ''' and ComboBox2 each get 47 entries, so an index in a name list has a matching index in its
    ''' value list.
    ''' </summary>
    Sub auto3_fill()
        cboval0.Items.Add("Buick, Century")
        cboval0.Items.Add("Buick, DeVille")
        cboval0.Items.Add("Buick, LeSabre")
        cboval0.Items.Add("Buick, Park Avenue")
        cboval0.Items.Add("Buick, Regal")

        cboval0.Items.Add("Chevrolet, Astro")
        cboval0.Items.Add("Chevrolet, Blazer")
        cboval0.Items.Add("Chevrolet, Cavalier")
        cboval0.Items.Add("Chevrolet, Chevy Van+Express")
        cboval0.Items.Add("Chevrolet, Corvette")
        cboval0.Items.Add("Chevrolet, Impala")
        cboval0.Items.Add("Chevrolet, Lumina")
        cboval0.Items.Add("Chevrolet, Malibu")
        cboval0.Items.Add("Chevrolet, S-Series Pickup")
        cboval0.Items.Add("Chevrolet, Silverado ")
        cboval0.Items.Add("Chevrolet, Suburban ")
        cboval0.Items.Add("Chevrolet, Tahoe ")
        cboval0.Items.Add("Chevrolet, Venture ")

        cboval0.Items.Add("Chrysler, 300M ")
        cboval0.Items.Add("Chrysler, Concorde")
        cboval0.Items.Add("Chrysler, Sebring Convertible")
        cboval0.Items.Add("Chrysler, Town & Country ")

        cboval0.Items.Add("Dodge, Caravan")
        cboval0.Items.Add("Dodge, Dakota")
        cboval0.Items.Add("Dodge, Durango")
        cboval0.Items.Add("Dodge, Intrepid")
        cboval0.Items.Add("Dodge, Neon")
        cboval0.Items.Add("Dodge, Ram Pickup")
        cboval0.Items.Add("Dodge, Ram Van and Wagon")
        cboval0.Items.Add("Dodge, Stratus")

        cboval0.Items.Add("Ford, Contour")
        cboval0.Items.Add("Ford, Crown Victoria")
        cboval0.Items.Add("Ford, Econoline+Club Wagon")
        cboval0.Items.Add("Ford, Escort")
        cboval0.Items.Add("Ford, Expedition")
        cboval0.Items.Add("Ford, Explorer ")
        cboval0.Items.Add("Ford, F-Series ")
        cboval0.Items.Add("Ford, Focus ")
        cboval0.Items.Add("Ford, Mustang ")
        cboval0.Items.Add("Ford, Ranger ")
        cboval0.Items.Add("Ford, Taurus ")
        cboval0.Items.Add("Ford, Windstar")

        cboval0.Items.Add("GMC, Jimmy ")
        cboval0.Items.Add("GMC, Sierra")
        cboval0.Items.Add("GMC, Sonoma")
        cboval0.Items.Add("GMC, Yukon ")

        cboval0.Items.Add("Jeep, Cherokee")
        cboval0.Items.Add("Jeep, Grand Cherokee")
        cboval0.Items.Add("Jeep, Wrangler ")

        cboval0.Items.Add("Kia, Sportgage ")
        cboval0.Items.Add("Lincoln, Town Car")

        cboval0.Items.Add("Mercury, Cougar (FWD)")
        cboval0.Items.Add("Mercury Mountaineer ")
        cboval0.Items.Add("Mercury, Sable ")
        cboval0.Items.Add("Mercury, Grand Marquis ")

        cboval0.Items.Add("Oldsmobile, Alero ")
        cboval0.Items.Add("Oldsmobile, Intrigue")

        cboval0.Items.Add("Plymouth, Breeze ")
        cboval0.Items.Add("Plymouth, Neon ")
        cboval0.Items.Add("Plymouth, Voyager")


        cboval0.Items.Add("Pontiac, Grand Am")
        cboval0.Items.Add("Pontiac, Grand Prix ")
        cboval0.Items.Add("Pontiac, Sunfire ")

        cboval0.Items.Add("Saturn, SL+SC+SW+EV1")

        ' The blank-line groups in this value list do not line up with the make groups in cboval0.
        ' Only the running count keeps the pairing: for example, index 5 here is "17.00", the
        ' sixth name, "Chevrolet, Astro".
        ComboBox1.Items.Add("24.50")
        ComboBox1.Items.Add("21.50")
        ComboBox1.Items.Add("24.50")
        ComboBox1.Items.Add("23.50")
        ComboBox1.Items.Add("22.50")
        ComboBox1.Items.Add("17.00")
        ComboBox1.Items.Add("18.00")
        ComboBox1.Items.Add("27.00")
        ComboBox1.Items.Add("15.50")
        ComboBox1.Items.Add("22.00")
        ComboBox1.Items.Add("26.00")

        ComboBox1.Items.Add("24.50")
        ComboBox1.Items.Add("27.50")
        ComboBox1.Items.Add("18.50")
        ComboBox1.Items.Add("15.00")
        ComboBox1.Items.Add("16.00")
        ComboBox1.Items.Add("17.00")
        ComboBox1.Items.Add("22.50")
        ComboBox1.Items.Add("22.50")
        ComboBox1.Items.Add("24.00")
        ComboBox1.Items.Add("25.50")
        ComboBox1.Items.Add("21.00")
        ComboBox1.Items.Add("22.50")

        ComboBox1.Items.Add("16.00")
        ComboBox1.Items.Add("15.00")
        ComboBox1.Items.Add("24.00")
        ComboBox1.Items.Add("35.00")

        ComboBox1.Items.Add("15.00")
        ComboBox1.Items.Add("16.00")
        ComboBox1.Items.Add("23.00")

        ComboBox1.Items.Add("24.50")
        ComboBox1.Items.Add("20.50")
        ComboBox1.Items.Add("16.00")

        ComboBox1.Items.Add("29.50")
        ComboBox1.Items.Add("14.00")

        ComboBox1.Items.Add("17.00")
        ComboBox1.Items.Add("15.50")
        ComboBox1.Items.Add("29.50")
        ComboBox1.Items.Add("23.50")
        ComboBox1.Items.Add("20.00")
        ComboBox1.Items.Add("24.00")

        ComboBox1.Items.Add("17.00")
        ComboBox1.Items.Add("18.50")
        ComboBox1.Items.Add("18.00")
        ComboBox1.Items.Add("18.50")
        ComboBox1.Items.Add("16.00")
        ComboBox1.Items.Add("17.50")

        ComboBox1.Items.Add("18.50")
        ComboBox1.Items.Add("17.00")
        ComboBox1.Items.Add("20.50")
        ComboBox1.Items.Add("20.50")

        ComboBox1.Items.Add("29.00")
        ComboBox1.Items.Add("17.00")
        ComboBox1.Items.Add("24.00")

        ComboBox1.Items.Add("20.50")
        ComboBox1.Items.Add("26.00")
        ComboBox1.Items.Add("23.00")

        ComboBox1.Items.Add("26.50")
        ComboBox1.Items.Add("28.00")

        ComboBox1.Items.Add("14.00")
        ComboBox1.Items.Add("26.00")
        ComboBox1.Items.Add("24.50")
        ComboBox1.Items.Add("24.50")
        ComboBox1.Items.Add("32.00")


        ' Second name list, with 47 entries from Acura to Volvo, paired by index with ComboBox2
        ' below. Some names keep trailing or doubled spaces, which become part of the item text.
        cboval1.Items.Add("Acura, Integra")
        cboval1.Items.Add("Acura, TL")

        cboval1.Items.Add("BMW, 3-series ")
        cboval1.Items.Add("BMW, 5-series ")
        cboval1.Items.Add("BMW, 7-series ")

        cboval1.Items.Add("Honda, Accord")
        cboval1.Items.Add("Honda, Civic")
        cboval1.Items.Add("Honda, CR-V ")
        cboval1.Items.Add("Honda, Odyssey")

        cboval1.Items.Add("Hyundai, Elantra")
        cboval1.Items.Add("Isuzu, Rodeo ")

        cboval1.Items.Add("Lexus, ES-300 ")
        cboval1.Items.Add("Lexus, LS-400 ")
        cboval1.Items.Add("Lexus, RX ")

        cboval1.Items.Add("Mazda, 626 ")
        cboval1.Items.Add("Mazda, Miata ")
        cboval1.Items.Add("Mazda, Protege ")

        cboval1.Items.Add("Mercedes, E-Class")

        cboval1.Items.Add("Mitsubishi, Eclipse")
        cboval1.Items.Add("Mitsubishi, Galant ")
        cboval1.Items.Add("Mitsubishi, Mirage ")
        cboval1.Items.Add("Mitsubishi, Montero Sport ")

        cboval1.Items.Add("Nissan,  Altima ")
        cboval1.Items.Add("Nissan,  Frontier ")
        cboval1.Items.Add("Nissan, Maxima ")
        cboval1.Items.Add("Nissan, Pathfinder ")
        cboval1.Items.Add("Nissan, Sentra ")
        cboval1.Items.Add("Nissan, Xterra ")

        cboval1.Items.Add("Pontiac, Montana ")

        cboval1.Items.Add("Saab, 9-5 ")

        cboval1.Items.Add("Subaru, Forester ")
        cboval1.Items.Add("Subaru, Legacy ")

        cboval1.Items.Add("Toyota, 4Runner ")
        cboval1.Items.Add("Toyota, Avalon")
        cboval1.Items.Add("Toyota, Camry")
        cboval1.Items.Add("Toyota, Corolla")
        cboval1.Items.Add("Toyota, RAV4 ")
        cboval1.Items.Add("Toyota, Sienna")
        cboval1.Items.Add("Toyota, Tacoma ")

        cboval1.Items.Add("Volkswagen, Cabrio")
        cboval1.Items.Add("Volkswagen, Jetta ")
        cboval1.Items.Add("Volkswagen, New Beetle")
        cboval1.Items.Add("Volkswagen, Passat")

        cboval1.Items.Add("Volvo, 70/800 Series")
        cboval1.Items.Add("Volvo, S70 ")
        cboval1.Items.Add("Volvo, S80")
        cboval1.Items.Add("Volvo, V70 ")

        ' Paired by position with cboval1. For example, index 0 "28.00" goes with "Acura, Integra"
        ' and the last entry, "24.00", goes with "Volvo, V70 ". Inserting or removing a line here
        ' shifts every later pairing.
        ComboBox2.Items.Add("28.00")
        ComboBox2.Items.Add("23.00")
        ComboBox2.Items.Add("23.50")
        ComboBox2.Items.Add("22.00")
        ComboBox2.Items.Add("20.00")
        ComboBox2.Items.Add("24.50")
        ComboBox2.Items.Add("32.50")
        ComboBox2.Items.Add("23.50")

        ComboBox2.Items.Add("22.00")
        ComboBox2.Items.Add("26.50")

        ComboBox2.Items.Add("18.00")
        ComboBox2.Items.Add("22.50")
        ComboBox2.Items.Add("21.50")
        ComboBox2.Items.Add("20.50")

        ComboBox2.Items.Add("25.50")

        ComboBox2.Items.Add("25.50")
        ComboBox2.Items.Add("28.00")
        ComboBox2.Items.Add("25.50")
        ComboBox2.Items.Add("23.50")

        ComboBox2.Items.Add("24.50")
        ComboBox2.Items.Add("29.50")
        ComboBox2.Items.Add("18.50")
        ComboBox2.Items.Add("24.50")
        ComboBox2.Items.Add("17.00")
        ComboBox2.Items.Add("24.00")

        ComboBox2.Items.Add("17.00")

        ComboBox2.Items.Add("29.50")
        ComboBox2.Items.Add("17.00")
        ComboBox2.Items.Add("21.50")

        ComboBox2.Items.Add("22.50")
        ComboBox2.Items.Add("23.50")
        ComboBox2.Items.Add("24.50")

        ComboBox2.Items.Add("20.00")
        ComboBox2.Items.Add("25.00")

        ComboBox2.Items.Add("26.50")
        ComboBox2.Items.Add("32.00")
        ComboBox2.Items.Add("26.50")

        ComboBox2.Items.Add("21.00")
        ComboBox2.Items.Add("19.50")

        ComboBox2.Items.Add("25.00")
        ComboBox2.Items.Add("25.00")

        ComboBox2.Items.Add("25.00")
        ComboBox2.Items.Add("22.00")
        ComboBox2.Items.Add("24.00")
        ComboBox2.Items.Add("24.00")

        ComboBox2.Items.Add("18.00")
        ComboBox2.Items.Add("24.00")
    End Sub

End Class

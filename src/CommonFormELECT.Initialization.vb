' Builds controls for a form that hosts several calculators and an on-screen keypad. Two keypad
' builders create the same nineteen picture buttons on Pnlkeybrdnew. One builds a portrait layout
' and the other a square one, and they differ only in grid spacing, cell size and which image
' lists supply each button's normal and pressed faces. The remaining routines each create the
' controls one calculator needs: a tab control with two pages, scroll bars, panels, labels, text
' boxes, combo boxes and buttons. They set no property on any of these controls. Every routine
' writes into shared form fields, so whichever one ran last decides which objects those fields
' hold, and code that configures a field depends on the matching routine having run first.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays the keypad out on a grid of 45 by 33 pixel cells. Columns sit at x = 2, 50, 98, 146 and
    ''' 194, a 48 pixel pitch, and rows at y = 38, 80, 122 and 164, a 42 pixel pitch, which leaves a
    ''' 3 pixel gap between columns and a 9 pixel gap between rows. Each button takes its normal
    ''' face from ImList2 and its pressed face from ImList2p at the same index, so those two lists
    ''' must keep the same order and length.
    ''' </summary>
    Sub Potrait_Panelnokey()
        ' but_dec takes index 0 of both lists, and each digit button uses its digit plus one, so
        ' but_0 takes 1 and but_9 takes 10.
        but_dec = New PictureButton()
        but_dec.Parent = Pnlkeybrdnew
        ' Because Parent is set first, these Bounds are measured from Pnlkeybrdnew's client area.
        ' This places but_dec in the third column of the bottom row.
        but_dec.Bounds = New Rectangle(98, 164, 45, 33)
        but_dec.ForeColor = Color.Black
        but_dec.BackgroundImage = ImList2.Images(0)
        but_dec.PressedImage = ImList2p.Images(0)

        ' but_ad takes index 11, the slot right after the last digit, and sits between but_0 and
        ' but_dec on the bottom row at x = 50.
        but_ad = New PictureButton()
        but_ad.Parent = Pnlkeybrdnew
        but_ad.Bounds = New Rectangle(50, 164, 45, 33)
        but_ad.ForeColor = Color.Black
        but_ad.BackgroundImage = ImList2.Images(11)
        but_ad.PressedImage = ImList2p.Images(11)

        but_0 = New PictureButton()
        but_0.Parent = Pnlkeybrdnew
        but_0.Bounds = New Rectangle(2, 164, 45, 33)
        but_0.ForeColor = Color.Black
        but_0.BackgroundImage = ImList2.Images(1)
        but_0.PressedImage = ImList2p.Images(1)

        ' The digits are stacked bottom-up. 1 to 3 sit on row y = 122, 4 to 6 on y = 80 and 7 to 9
        ' on y = 38, while but_0 sits alone in the first column of the bottom row.
        but_1 = New PictureButton()
        but_1.Parent = Pnlkeybrdnew
        but_1.Bounds = New Rectangle(2, 122, 45, 33)
        but_1.ForeColor = Color.Black
        but_1.BackgroundImage = ImList2.Images(2)
        but_1.PressedImage = ImList2p.Images(2)

        but_2 = New PictureButton()
        but_2.Parent = Pnlkeybrdnew
        but_2.Bounds = New Rectangle(50, 122, 45, 33)
        but_2.ForeColor = Color.Black
        but_2.BackgroundImage = ImList2.Images(3)
        but_2.PressedImage = ImList2p.Images(3)

        but_3 = New PictureButton()
        but_3.Parent = Pnlkeybrdnew
        but_3.Bounds = New Rectangle(98, 122, 45, 33)
        but_3.ForeColor = Color.Black
        but_3.BackgroundImage = ImList2.Images(4)
        but_3.PressedImage = ImList2p.Images(4)

        but_4 = New PictureButton()
        but_4.Parent = Pnlkeybrdnew
        but_4.Bounds = New Rectangle(2, 80, 45, 33)
        but_4.ForeColor = Color.Black
        but_4.BackgroundImage = ImList2.Images(5)
        but_4.PressedImage = ImList2p.Images(5)

        but_5 = New PictureButton()
        but_5.Parent = Pnlkeybrdnew
        but_5.Bounds = New Rectangle(50, 80, 45, 33)
        but_5.ForeColor = Color.Black
        but_5.BackgroundImage = ImList2.Images(6)
        but_5.PressedImage = ImList2p.Images(6)

        but_6 = New PictureButton()
        but_6.Parent = Pnlkeybrdnew
        but_6.Bounds = New Rectangle(98, 80, 45, 33)
        but_6.ForeColor = Color.Black
        but_6.BackgroundImage = ImList2.Images(7)
        but_6.PressedImage = ImList2p.Images(7)

        but_7 = New PictureButton()
        but_7.Parent = Pnlkeybrdnew
        but_7.Bounds = New Rectangle(2, 38, 45, 33)
        but_7.ForeColor = Color.Black
        but_7.BackgroundImage = ImList2.Images(8)
        but_7.PressedImage = ImList2p.Images(8)

        but_8 = New PictureButton()
        but_8.Parent = Pnlkeybrdnew
        but_8.Bounds = New Rectangle(50, 38, 45, 33)
        but_8.ForeColor = Color.Black
        but_8.BackgroundImage = ImList2.Images(9)
        but_8.PressedImage = ImList2p.Images(9)

        but_9 = New PictureButton()
        but_9.Parent = Pnlkeybrdnew
        but_9.Bounds = New Rectangle(98, 38, 45, 33)
        but_9.ForeColor = Color.Black
        but_9.BackgroundImage = ImList2.Images(10)
        but_9.PressedImage = ImList2p.Images(10)

        ' The two right-hand columns at x = 146 and 194 hold the non-digit keys. Images 12 to 17
        ' go in row-major order to but_pi, but_e, but_clr, but_uconv, but_bcsp and but_c, so
        ' ImList2 and ImList2p each need at least 18 images or the indexer throws.
        but_pi = New PictureButton()
        but_pi.Parent = Pnlkeybrdnew

        but_pi.Bounds = New Rectangle(146, 38, 45, 33)

        but_pi.ForeColor = Color.Black
        but_pi.BackgroundImage = ImList2.Images(12)
        but_pi.PressedImage = ImList2p.Images(12)

        but_e = New PictureButton()
        but_e.Parent = Pnlkeybrdnew
        but_e.Bounds = New Rectangle(194, 38, 45, 33)
        but_e.ForeColor = Color.Black
        but_e.BackgroundImage = ImList2.Images(13)
        but_e.PressedImage = ImList2p.Images(13)

        but_clr = New PictureButton()
        but_clr.Parent = Pnlkeybrdnew
        but_clr.Bounds = New Rectangle(146, 80, 45, 33)
        but_clr.ForeColor = Color.Black
        but_clr.BackgroundImage = ImList2.Images(14)
        but_clr.PressedImage = ImList2p.Images(14)

        but_uconv = New PictureButton()
        but_uconv.Parent = Pnlkeybrdnew
        but_uconv.Bounds = New Rectangle(194, 80, 45, 33)
        but_uconv.ForeColor = Color.Black
        but_uconv.BackgroundImage = ImList2.Images(15)
        but_uconv.PressedImage = ImList2p.Images(15)

        but_bcsp = New PictureButton()
        but_bcsp.Parent = Pnlkeybrdnew
        but_bcsp.Bounds = New Rectangle(146, 122, 45, 33)
        but_bcsp.ForeColor = Color.Black
        but_bcsp.BackgroundImage = ImList2.Images(16)
        but_bcsp.PressedImage = ImList2p.Images(16)

        but_c = New PictureButton()
        but_c.Parent = Pnlkeybrdnew
        but_c.Bounds = New Rectangle(194, 122, 45, 33)
        but_c.ForeColor = Color.Black
        but_c.BackgroundImage = ImList2.Images(17)
        but_c.PressedImage = ImList2p.Images(17)

        ' but_ok spans both right-hand columns of the bottom row: width 92 runs from x = 146 to
        ' 238. It draws both faces from ImList3, normal at 0 and pressed at 1, rather than from
        ' the ImList2 and ImList2p pair.
        but_ok = New PictureButton()
        but_ok.Parent = Pnlkeybrdnew
        but_ok.Bounds = New Rectangle(146, 164, 92, 33)
        but_ok.ForeColor = Color.Black
        but_ok.BackgroundImage = ImList3.Images(0)
        but_ok.PressedImage = ImList3.Images(1)
    End Sub

    ''' <summary>
    ''' Builds the same nineteen buttons into the same fields for a square layout. Cells are 45 by
    ''' 23 pixels, columns sit at x = 0, 44, 88, 132 and 176 (a 44 pixel pitch), and rows at y = 32,
    ''' 56, 80 and 104 (a 24 pixel pitch), so side-by-side buttons overlap by one pixel. Each key
    ''' keeps the grid cell it has in Potrait_Panelnokey. Running either builder after the other
    ''' points every but_ field at freshly created buttons.
    ''' </summary>
    Sub sqare_Panelnokey()

        but_dec = New PictureButton()
        but_dec.Parent = Pnlkeybrdnew
        but_dec.Bounds = New Rectangle(88, 104, 45, 23)
        but_dec.ForeColor = Color.Black
        ' ImListsq holds both faces interleaved: normal at an even index and pressed at the next
        ' odd one. For digit n the normal face is 2n + 2, so but_7 uses 16 and 17, and but_dec
        ' takes the first pair, 0 and 1.
        but_dec.BackgroundImage = ImListsq.Images(0)
        but_dec.PressedImage = ImListsq.Images(1)

        but_ad = New PictureButton()
        but_ad.Parent = Pnlkeybrdnew
        but_ad.Bounds = New Rectangle(44, 104, 45, 23)
        but_ad.ForeColor = Color.Black
        ' but_ad uses pair 22/23, which comes after the last digit pair (but_9 at 20/21) even
        ' though but_ad is created second here.
        but_ad.BackgroundImage = ImListsq.Images(22)
        but_ad.PressedImage = ImListsq.Images(23)

        but_0 = New PictureButton()
        but_0.Parent = Pnlkeybrdnew
        but_0.Bounds = New Rectangle(0, 104, 45, 23)
        but_0.ForeColor = Color.Black
        but_0.BackgroundImage = ImListsq.Images(2)
        but_0.PressedImage = ImListsq.Images(3)

        ' The digit rows follow the portrait order, shifted to the square pitch: 1 to 3 sit at y =
        ' 80, 4 to 6 at y = 56, 7 to 9 at y = 32, and but_0 sits at the left of y = 104.
        but_1 = New PictureButton()
        but_1.Parent = Pnlkeybrdnew
        but_1.Bounds = New Rectangle(0, 80, 45, 23)
        but_1.ForeColor = Color.Black
        but_1.BackgroundImage = ImListsq.Images(4)
        but_1.PressedImage = ImListsq.Images(5)

        but_2 = New PictureButton()
        but_2.Parent = Pnlkeybrdnew
        but_2.Bounds = New Rectangle(44, 80, 45, 23)
        but_2.ForeColor = Color.Black
        but_2.BackgroundImage = ImListsq.Images(6)
        but_2.PressedImage = ImListsq.Images(7)

        but_3 = New PictureButton()
        but_3.Parent = Pnlkeybrdnew
        but_3.Bounds = New Rectangle(88, 80, 45, 23)
        but_3.ForeColor = Color.Black
        but_3.BackgroundImage = ImListsq.Images(8)
        but_3.PressedImage = ImListsq.Images(9)

        but_4 = New PictureButton()
        but_4.Parent = Pnlkeybrdnew
        but_4.Bounds = New Rectangle(0, 56, 45, 23)
        but_4.ForeColor = Color.Black
        but_4.BackgroundImage = ImListsq.Images(10)
        but_4.PressedImage = ImListsq.Images(11)

        but_5 = New PictureButton()
        but_5.Parent = Pnlkeybrdnew
        but_5.Bounds = New Rectangle(44, 56, 45, 23)
        but_5.ForeColor = Color.Black
        but_5.BackgroundImage = ImListsq.Images(12)
        but_5.PressedImage = ImListsq.Images(13)

        but_6 = New PictureButton()
        but_6.Parent = Pnlkeybrdnew
        but_6.Bounds = New Rectangle(88, 56, 45, 23)
        but_6.ForeColor = Color.Black
        but_6.BackgroundImage = ImListsq.Images(14)
        but_6.PressedImage = ImListsq.Images(15)

        but_7 = New PictureButton()
        but_7.Parent = Pnlkeybrdnew
        but_7.Bounds = New Rectangle(0, 32, 45, 23)
        but_7.ForeColor = Color.Black
        but_7.BackgroundImage = ImListsq.Images(16)
        but_7.PressedImage = ImListsq.Images(17)

        but_8 = New PictureButton()
        but_8.Parent = Pnlkeybrdnew
        but_8.Bounds = New Rectangle(44, 32, 45, 23)
        but_8.ForeColor = Color.Black
        but_8.BackgroundImage = ImListsq.Images(18)
        but_8.PressedImage = ImListsq.Images(19)

        but_9 = New PictureButton()
        but_9.Parent = Pnlkeybrdnew
        but_9.Bounds = New Rectangle(88, 32, 45, 23)
        but_9.ForeColor = Color.Black
        but_9.BackgroundImage = ImListsq.Images(20)
        but_9.PressedImage = ImListsq.Images(21)

        ' The remaining keys continue the pairs in row-major order: but_pi 24/25, but_e 26/27,
        ' but_clr 28/29, but_uconv 30/31, but_bcsp 32/33 and but_c 34/35. ImListsq therefore needs
        ' at least 36 images or the indexer throws.
        but_pi = New PictureButton()
        but_pi.Parent = Pnlkeybrdnew
        but_pi.Bounds = New Rectangle(132, 32, 45, 23)
        but_pi.ForeColor = Color.Black
        but_pi.BackgroundImage = ImListsq.Images(24)
        but_pi.PressedImage = ImListsq.Images(25)

        but_e = New PictureButton()
        but_e.Parent = Pnlkeybrdnew
        but_e.Bounds = New Rectangle(176, 32, 45, 23)
        but_e.ForeColor = Color.Black
        but_e.BackgroundImage = ImListsq.Images(26)
        but_e.PressedImage = ImListsq.Images(27)

        but_clr = New PictureButton()
        but_clr.Parent = Pnlkeybrdnew
        but_clr.Bounds = New Rectangle(132, 56, 45, 23)
        but_clr.ForeColor = Color.Black
        but_clr.BackgroundImage = ImListsq.Images(28)
        but_clr.PressedImage = ImListsq.Images(29)

        but_uconv = New PictureButton()
        but_uconv.Parent = Pnlkeybrdnew
        but_uconv.Bounds = New Rectangle(176, 56, 45, 23)
        but_uconv.ForeColor = Color.Black
        but_uconv.BackgroundImage = ImListsq.Images(30)
        but_uconv.PressedImage = ImListsq.Images(31)

        but_bcsp = New PictureButton()
        but_bcsp.Parent = Pnlkeybrdnew
        but_bcsp.Bounds = New Rectangle(132, 80, 45, 23)
        but_bcsp.ForeColor = Color.Black
        but_bcsp.BackgroundImage = ImListsq.Images(32)
        but_bcsp.PressedImage = ImListsq.Images(33)

        but_c = New PictureButton()
        but_c.Parent = Pnlkeybrdnew
        but_c.Bounds = New Rectangle(176, 80, 45, 23)
        but_c.ForeColor = Color.Black
        but_c.BackgroundImage = ImListsq.Images(34)
        but_c.PressedImage = ImListsq.Images(35)

        ' but_ok covers the last two columns of the bottom row. Its right edge is 132 + 89 = 221,
        ' which matches the right edge of the column at 176 (176 + 45). Its two faces come from
        ' ImListsqok.
        but_ok = New PictureButton()
        but_ok.Parent = Pnlkeybrdnew
        but_ok.Bounds = New Rectangle(132, 104, 89, 23)
        but_ok.ForeColor = Color.Black
        but_ok.BackgroundImage = ImListsqok.Images(0)
        but_ok.PressedImage = ImListsqok.Images(1)
    End Sub

#Region "PCB Etch Calculator"
    ''' <summary>
    ''' Creates, without configuring, the controls for the PCB etch calculator. The input side gets
    ''' three text boxes and one combo box, with four labels lblValues1 to 4, one label per input
    ''' control. The output side gets four text boxes txtValOP0 to 3 with four labels lblValO1 to 4.
    ''' No parent, bounds or text is assigned, so none of these controls appears until another step
    ''' adds it to a container.
    ''' </summary>
    Public Sub frm4BoardEtch_initialization()
        ' Each calculator routine replaces TabControl1, TabPage1 and TabPage2 with new objects, so
        ' any reference kept to the earlier ones no longer matches what these fields hold.
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        ' VScrollBar1, Paneliput and Panelscroll1 are created alongside TabPage1, and VScrollBar2,
        ' Paneloput and Panelscroll2 alongside TabPage2. Every routine from here on creates all
        ' six.
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Paneliput = New System.Windows.Forms.Panel
        ' Label1 is created as a TextBox, not a Label, here and in every routine below, as is
        ' lblTitle. Their fields must therefore be declared with a type that accepts a TextBox.
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.txtValues2 = New System.Windows.Forms.TextBox
        Me.txtValues1 = New System.Windows.Forms.TextBox
        Me.txtValues0 = New System.Windows.Forms.TextBox

        ' Only cboval0 is created for this calculator. Fields such as cboval1 to 7 are left
        ' untouched and keep whatever an earlier routine stored in them.
        Me.cboval0 = New System.Windows.Forms.ComboBox
        Me.lblValues4 = New System.Windows.Forms.Label
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
        Me.Paneloput = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.Panelscroll2 = New System.Windows.Forms.Panel
        Me.lblValO3 = New System.Windows.Forms.Label
        Me.lblValO2 = New System.Windows.Forms.Label
        Me.lblValO1 = New System.Windows.Forms.Label
        Me.txtValOP3 = New System.Windows.Forms.TextBox
        Me.txtValOP2 = New System.Windows.Forms.TextBox
        Me.txtValOP1 = New System.Windows.Forms.TextBox
        Me.txtValOP0 = New System.Windows.Forms.TextBox
        Me.lblValO4 = New System.Windows.Forms.Label
    End Sub
#End Region

    ''' <summary>
    ''' Creates the cable tension calculator's controls. The nine input controls, txtValues0 and
    ''' cboval0 to 7, are matched by nine labels lblValues1 to 9. The six output boxes txtValOP0 to
    ''' 5 are matched by lblValO1 to 6. The scroll bars and panels are created last here, but the
    ''' fields end up holding the same kinds of objects as in the other routines.
    ''' </summary>
    Public Sub frm4CableTension_initialization()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.cboval7 = New System.Windows.Forms.ComboBox
        Me.cboval6 = New System.Windows.Forms.ComboBox
        Me.lblValues9 = New System.Windows.Forms.Label
        Me.lblValues8 = New System.Windows.Forms.Label
        Me.cboval5 = New System.Windows.Forms.ComboBox
        Me.txtValues0 = New System.Windows.Forms.TextBox
        Me.cboval4 = New System.Windows.Forms.ComboBox
        Me.cboval3 = New System.Windows.Forms.ComboBox
        Me.cboval2 = New System.Windows.Forms.ComboBox
        Me.cboval1 = New System.Windows.Forms.ComboBox
        Me.cboval0 = New System.Windows.Forms.ComboBox
        Me.lblValues7 = New System.Windows.Forms.Label
        Me.lblValues6 = New System.Windows.Forms.Label
        Me.lblValues5 = New System.Windows.Forms.Label
        Me.lblValues4 = New System.Windows.Forms.Label
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.txtValOP5 = New System.Windows.Forms.TextBox
        Me.lblValO5 = New System.Windows.Forms.Label
        Me.txtValOP4 = New System.Windows.Forms.TextBox
        Me.txtValOP3 = New System.Windows.Forms.TextBox
        Me.txtValOP2 = New System.Windows.Forms.TextBox
        Me.txtValOP1 = New System.Windows.Forms.TextBox
        Me.txtValOP0 = New System.Windows.Forms.TextBox
        Me.lblValO6 = New System.Windows.Forms.Label
        Me.lblValO4 = New System.Windows.Forms.Label
        Me.lblValO3 = New System.Windows.Forms.Label
        Me.lblValO2 = New System.Windows.Forms.Label
        Me.lblValO1 = New System.Windows.Forms.Label
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.Paneliput = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Panelscroll2 = New System.Windows.Forms.Panel
        Me.Paneloput = New System.Windows.Forms.Panel
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
    End Sub

    ''' <summary>
    ''' Creates a smaller cable tension set. It has four inputs (txtValues0 and cboval0 to 2)
    ''' labelled lblValues1 to 4, and three outputs (txtValOP0 to 2) labelled lblValO1 to 3. Every
    ''' field it assigns is also assigned by frm4CableTension_initialization, so calling either
    ''' routine replaces the other's objects.
    ''' </summary>
    Public Sub frm4CableTension2_initialization()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.txtValues0 = New System.Windows.Forms.TextBox
        Me.cboval2 = New System.Windows.Forms.ComboBox
        Me.cboval1 = New System.Windows.Forms.ComboBox
        Me.cboval0 = New System.Windows.Forms.ComboBox
        Me.lblValues4 = New System.Windows.Forms.Label
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.txtValOP2 = New System.Windows.Forms.TextBox
        Me.txtValOP1 = New System.Windows.Forms.TextBox
        Me.txtValOP0 = New System.Windows.Forms.TextBox
        Me.lblValO3 = New System.Windows.Forms.Label
        Me.lblValO2 = New System.Windows.Forms.Label
        Me.lblValO1 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.Paneliput = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Panelscroll2 = New System.Windows.Forms.Panel
        Me.Paneloput = New System.Windows.Forms.Panel
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
    End Sub

    ''' <summary>
    ''' Creates the controls for this estimator. Besides cboval0 to 4 it creates a separate set,
    ''' ComboBox1 to 4, and two text boxes txtValues0 and 1. That gives eleven input controls
    ''' against seven labels lblValues1 to 7. The output side holds a single box, txtValOP0, with
    ''' lblValO1.
    ''' </summary>
    Public Sub frm4CTRolEstim_initialization()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        ' ComboBox1 to 4 are fields no other routine here assigns, so they keep these objects when
        ' another calculator's routine runs.
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.txtValues1 = New System.Windows.Forms.TextBox
        Me.txtValues0 = New System.Windows.Forms.TextBox
        Me.lblValues7 = New System.Windows.Forms.Label
        Me.lblValues6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.cboval4 = New System.Windows.Forms.ComboBox
        Me.cboval3 = New System.Windows.Forms.ComboBox
        Me.cboval2 = New System.Windows.Forms.ComboBox
        Me.cboval1 = New System.Windows.Forms.ComboBox
        Me.cboval0 = New System.Windows.Forms.ComboBox
        Me.lblValues5 = New System.Windows.Forms.Label
        Me.lblValues4 = New System.Windows.Forms.Label
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.txtValOP0 = New System.Windows.Forms.TextBox
        Me.lblValO1 = New System.Windows.Forms.Label
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.Paneliput = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Panelscroll2 = New System.Windows.Forms.Panel
        Me.Paneloput = New System.Windows.Forms.Panel
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
    End Sub

    ''' <summary>
    ''' Creates the controls for this calculator. The input side holds one text box with its label
    ''' and five plain Buttons: cmd14, cmd12, cmd58, cmd34 and cmdfull. The output side holds six
    ''' boxes txtValOP0 to 5 with lblValO1 to 6. An extra Panel4 is created last.
    ''' </summary>
    Public Sub frm4RFSigna_initialization()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        ' These are ordinary Windows Forms Buttons, unlike the PictureButton keypad keys, and
        ' nothing here wires any handler to them.
        Me.cmd14 = New System.Windows.Forms.Button
        Me.cmd12 = New System.Windows.Forms.Button
        Me.cmd58 = New System.Windows.Forms.Button
        Me.cmd34 = New System.Windows.Forms.Button
        Me.cmdfull = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.txtValues0 = New System.Windows.Forms.TextBox
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblValO6 = New System.Windows.Forms.Label
        Me.txtValOP5 = New System.Windows.Forms.TextBox
        Me.lblValO5 = New System.Windows.Forms.Label
        Me.txtValOP4 = New System.Windows.Forms.TextBox
        Me.txtValOP3 = New System.Windows.Forms.TextBox
        Me.lblValO4 = New System.Windows.Forms.Label
        Me.lblValO3 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.txtValOP2 = New System.Windows.Forms.TextBox
        Me.txtValOP1 = New System.Windows.Forms.TextBox
        Me.txtValOP0 = New System.Windows.Forms.TextBox
        Me.lblValO2 = New System.Windows.Forms.Label
        Me.lblValO1 = New System.Windows.Forms.Label
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.Paneliput = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Panelscroll2 = New System.Windows.Forms.Panel
        Me.Paneloput = New System.Windows.Forms.Panel
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
        Me.Panel4 = New System.Windows.Forms.Panel
    End Sub

    ''' <summary>
    ''' Creates the controls for this calculator, which names its outputs differently. They are
    ''' txtValuesN0 to 2 with lblValuesN1 to 3, so code that works on the txtValOP fields does not
    ''' reach them. Inputs are txtValues0 to 2 with lblValues1 to 3. Two extra panels are created,
    ''' Panel3 on the input side and Panel1 on the output side.
    ''' </summary>
    Public Sub frm4SPResistor_initialization()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Paneliput = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.txtValues0 = New System.Windows.Forms.TextBox
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.txtValues2 = New System.Windows.Forms.TextBox
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.txtValues1 = New System.Windows.Forms.TextBox
        ' Two sets of three Buttons are created: but_calc, but_save and but_clear, plus the same
        ' names suffixed with 1. These are Button fields, separate from the PictureButton keypad
        ' fields.
        Me.but_calc = New System.Windows.Forms.Button
        Me.but_save = New System.Windows.Forms.Button
        Me.but_clear = New System.Windows.Forms.Button
        Me.but_calc1 = New System.Windows.Forms.Button
        Me.but_save1 = New System.Windows.Forms.Button
        Me.but_clear1 = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
        Me.Paneloput = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.Panelscroll2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtValuesN2 = New System.Windows.Forms.TextBox
        Me.txtValuesN1 = New System.Windows.Forms.TextBox
        Me.txtValuesN0 = New System.Windows.Forms.TextBox
        Me.lblValuesN3 = New System.Windows.Forms.Label
        Me.lblValuesN2 = New System.Windows.Forms.Label
        Me.lblValuesN1 = New System.Windows.Forms.Label
    End Sub


    ''' <summary>
    ''' Creates the controls for this calculator. It has five inputs (cboval0 to 2 plus txtValues0
    ''' and 1) labelled lblValues1 to 5, and four outputs txtValOP0 to 3 labelled lblValO1 to 4.
    ''' </summary>
    Public Sub frm4Voltdrop_initialization()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Paneliput = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.cboval2 = New System.Windows.Forms.ComboBox
        Me.cboval1 = New System.Windows.Forms.ComboBox
        Me.cboval0 = New System.Windows.Forms.ComboBox
        Me.txtValues0 = New System.Windows.Forms.TextBox
        Me.lblValues4 = New System.Windows.Forms.Label
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.txtValues1 = New System.Windows.Forms.TextBox
        Me.lblValues5 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
        Me.Paneloput = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.Panelscroll2 = New System.Windows.Forms.Panel
        Me.txtValOP2 = New System.Windows.Forms.TextBox
        Me.txtValOP1 = New System.Windows.Forms.TextBox
        ' txtValOP3 is created between txtValOP1 and txtValOP0. That changes only the creation
        ' order, not which field holds which box.
        Me.txtValOP3 = New System.Windows.Forms.TextBox
        Me.txtValOP0 = New System.Windows.Forms.TextBox
        Me.lblValO4 = New System.Windows.Forms.Label
        Me.lblValO3 = New System.Windows.Forms.Label
        Me.lblValO2 = New System.Windows.Forms.Label
        Me.lblValO1 = New System.Windows.Forms.Label
    End Sub

    ''' <summary>
    ''' Creates the controls for the wire tension calculator. It has seven inputs (txtValues0 and
    ''' cboval0 to 5) labelled lblValues1 to 7, and five outputs txtValOP0 to 4 labelled lblValO1 to
    ''' 5.
    ''' </summary>
    Public Sub frm4WireTension_initialization()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Paneliput = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.lblValues4 = New System.Windows.Forms.Label
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.txtValues0 = New System.Windows.Forms.TextBox
        ' cboval5 is created before cboval1 to 4. Each field still receives its own new ComboBox,
        ' so the order affects nothing but creation sequence.
        Me.cboval5 = New System.Windows.Forms.ComboBox
        Me.cboval1 = New System.Windows.Forms.ComboBox
        Me.cboval2 = New System.Windows.Forms.ComboBox
        Me.cboval3 = New System.Windows.Forms.ComboBox
        Me.cboval4 = New System.Windows.Forms.ComboBox
        Me.cboval0 = New System.Windows.Forms.ComboBox
        Me.lblValues7 = New System.Windows.Forms.Label
        Me.lblValues6 = New System.Windows.Forms.Label
        Me.lblValues5 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
        Me.Paneloput = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.Panelscroll2 = New System.Windows.Forms.Panel
        Me.txtValOP4 = New System.Windows.Forms.TextBox
        Me.txtValOP3 = New System.Windows.Forms.TextBox
        Me.txtValOP2 = New System.Windows.Forms.TextBox
        Me.txtValOP1 = New System.Windows.Forms.TextBox
        Me.txtValOP0 = New System.Windows.Forms.TextBox
        Me.lblValO5 = New System.Windows.Forms.Label
        Me.lblValO4 = New System.Windows.Forms.Label
        Me.lblValO3 = New System.Windows.Forms.Label
        Me.lblValO2 = New System.Windows.Forms.Label
        Me.lblValO1 = New System.Windows.Forms.Label
    End Sub

End Class

Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Items.Add appends, so calling this twice leaves every entry listed twice.
    ''' </summary>
    Public Sub auto5_fill()
        ' The three lists get fixed text entries only, so code that reads a chosen value from
        ' ComboBox1 or cboval1 receives a string such as "0.625" or "10" and must convert it
        ' before using it as a number.
        cboval0.Items.Add("TPI/TBI (estimate)")
        cboval0.Items.Add("supercharged")
        cboval0.Items.Add("turbocharged")
        ComboBox1.Items.Add("0.5")
        ComboBox1.Items.Add("0.6")
        ComboBox1.Items.Add("0.625")
        cboval1.Items.Add("2")
        cboval1.Items.Add("4")
        cboval1.Items.Add("6")
        cboval1.Items.Add("8")
        cboval1.Items.Add("10")
    End Sub
    ''' <summary>
    ''' Picks a layout from the primary screen's bounds, not from the form's own size.
    ''' Commonfrm_Load calls this only when the screen is not square. Any exception thrown by
    ''' LandScape or Potrait is caught and dropped, so a failure partway through leaves the controls
    ''' only partly placed.
    ''' </summary>
    Public Sub Loadcontrols()
        Try
            ' A square screen matches neither test and gets no layout here.
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                ' A screen wider than it is tall, e.g. 320 by 240, takes the landscape layout; 240
                ' by 320 falls through to the portrait test below.
                Call LandScape()
            ElseIf System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width < System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                Call Potrait()
            End If
        Catch ex As System.Exception
        End Try
    End Sub
#Region "Controls Declaration"
''' <summary>
''' Each call points these fields at newly created controls that are in no container yet. The
''' options and list-panel routines below add and place them, so this must run before any of those
''' routines. MainMenu1 is only created here; Add_menu_items fills it.
''' </summary>
Public Sub Controls_declaration()
        MainMenu1 = New System.Windows.Forms.MainMenu()
        MenuItem1 = New System.Windows.Forms.MenuItem()
        MenuItem2 = New System.Windows.Forms.MenuItem()
        MenuItem3 = New System.Windows.Forms.MenuItem()
        MenuItem5 = New System.Windows.Forms.MenuItem()
        Pnlkeybrdnew = New System.Windows.Forms.Panel()
        txtCommon = New System.Windows.Forms.TextBox()
        pnltitle = New System.Windows.Forms.Panel()
        tboxtitle = New System.Windows.Forms.TextBox()
        Panel6 = New System.Windows.Forms.Panel()
        Panel18 = New System.Windows.Forms.Panel()
        Panelsave = New System.Windows.Forms.Panel()
        Label2 = New System.Windows.Forms.Label()
        TextBox3 = New System.Windows.Forms.TextBox()
        Buttonsave = New System.Windows.Forms.Button()
        Buttoncancel = New System.Windows.Forms.Button()
        ' These underscored names are a second set of panels, a label, a text box and buttons,
        ' separate from Panel6, Label2 and the others above.
        Panel_6 = New System.Windows.Forms.Panel()
        Panel_18 = New System.Windows.Forms.Panel()
        Panel_save = New System.Windows.Forms.Panel()
        Label_2 = New System.Windows.Forms.Label()
        TextBox_3 = New System.Windows.Forms.TextBox()
        Button_save = New System.Windows.Forms.Button()
        Button_cancel = New System.Windows.Forms.Button()
        pnl_options = New System.Windows.Forms.Panel()
        OptionCan = New System.Windows.Forms.Button()
        OptionOK = New System.Windows.Forms.Button()
        option_n = New System.Windows.Forms.RadioButton()
        option_y = New System.Windows.Forms.RadioButton()
        lblshowpnl = New System.Windows.Forms.Label()

        ' Panel4lst and lstbox are the controls that the Create_InplaceUC_LBox routines size, fill
        ' with OK and Cancel buttons and add to the form.
        Panel4lst = New System.Windows.Forms.Panel()
        lstbox = New System.Windows.Forms.ListBox()
    End Sub
#End Region
    ''' <summary>
    ''' The portrait, landscape and square options routines build the same five controls and differ
    ''' only in positions and sizes. This one makes the panel 216 by 122 at (9, 80).
    ''' </summary>
    Public Sub Options_panel_potrait()
        ' The options panel is placed inside Panelscroll1, so it moves when VScrollBar1 is
        ' scrolled, and it stays hidden until made visible.
        Me.Panelscroll1.Controls.Add(pnl_options)
        Me.pnl_options.BackColor = System.Drawing.Color.White
        Me.pnl_options.Controls.Add(OptionCan)
        Me.pnl_options.Controls.Add(OptionOK)
        Me.pnl_options.Controls.Add(option_n)
        Me.pnl_options.Controls.Add(option_y)
        Me.pnl_options.Controls.Add(lblshowpnl)

        Me.pnl_options.Location = New System.Drawing.Point(9, 80)
        Me.pnl_options.Size = New System.Drawing.Size(216, 122)
        Me.pnl_options.Visible = False
        ' The two buttons get a location but no size, so they keep whatever size they already
        ' have.
        Me.OptionCan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.OptionCan.Location = New System.Drawing.Point(112, 96)
        Me.OptionCan.Text = "Cancel"

        Me.OptionOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.OptionOK.Location = New System.Drawing.Point(32, 96)
        Me.OptionOK.Text = "OK"


        ' Both radio buttons go into pnl_options, so they form one group: checking Yes clears No
        ' and the reverse.
        Me.option_n.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.option_n.Location = New System.Drawing.Point(80, 64)
        Me.option_n.Size = New System.Drawing.Size(82, 20)
        Me.option_n.Text = "No"

        Me.option_y.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.option_y.Location = New System.Drawing.Point(80, 32)
        Me.option_y.Size = New System.Drawing.Size(82, 20)
        Me.option_y.Text = "Yes"

        Me.lblshowpnl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblshowpnl.ForeColor = System.Drawing.Color.Navy
        Me.lblshowpnl.Location = New System.Drawing.Point(20, 8)
        Me.lblshowpnl.Size = New System.Drawing.Size(192, 20)
        Me.lblshowpnl.Text = "Show Input Panel on Focus"
    End Sub
    ''' <summary>
    ''' The landscape panel is wider and shorter, 260 by 110 at (24, 36), and its OK and Cancel row
    ''' sits at y 80 rather than 96.
    ''' </summary>
    Public Sub Options_panel_land()
        Me.Panelscroll1.Controls.Add(pnl_options)
        Me.pnl_options.BackColor = System.Drawing.Color.White
        Me.pnl_options.Controls.Add(OptionCan)
        Me.pnl_options.Controls.Add(OptionOK)
        Me.pnl_options.Controls.Add(option_n)
        Me.pnl_options.Controls.Add(option_y)
        Me.pnl_options.Controls.Add(lblshowpnl)

        Me.pnl_options.Location = New System.Drawing.Point(24, 36)
        Me.pnl_options.Size = New System.Drawing.Size(260, 110)
        Me.pnl_options.Visible = False
        Me.OptionCan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.OptionCan.Location = New System.Drawing.Point(144, 80)
        Me.OptionCan.Text = "Cancel"

        Me.OptionOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.OptionOK.Location = New System.Drawing.Point(40, 80)
        Me.OptionOK.Text = "OK"

        Me.option_n.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.option_n.Location = New System.Drawing.Point(104, 56)
        Me.option_n.Size = New System.Drawing.Size(82, 20)
        Me.option_n.Text = "No"

        Me.option_y.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.option_y.Location = New System.Drawing.Point(104, 32)
        Me.option_y.Size = New System.Drawing.Size(82, 20)
        Me.option_y.Text = "Yes"

        Me.lblshowpnl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblshowpnl.ForeColor = System.Drawing.Color.Navy
        Me.lblshowpnl.Location = New System.Drawing.Point(40, 8)
        Me.lblshowpnl.Size = New System.Drawing.Size(192, 20)
        Me.lblshowpnl.Text = "Show Input Panel on Focus"
    End Sub
    ''' <summary>
    ''' The square panel is the smallest, 202 by 86. Yes and No sit side by side on row 32 instead
    ''' of stacked, and No is 24 pixels tall while Yes is 20.
    ''' </summary>
    Public Sub Options_panel_square()
        Me.Panelscroll1.Controls.Add(pnl_options)
        Me.pnl_options.BackColor = System.Drawing.Color.White
        Me.pnl_options.Controls.Add(OptionCan)
        Me.pnl_options.Controls.Add(OptionOK)
        Me.pnl_options.Controls.Add(option_n)
        Me.pnl_options.Controls.Add(option_y)
        Me.pnl_options.Controls.Add(lblshowpnl)

        Me.pnl_options.Location = New System.Drawing.Point(11, 58)
        Me.pnl_options.Size = New System.Drawing.Size(202, 86)
        Me.pnl_options.Visible = False
        Me.OptionCan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.OptionCan.Location = New System.Drawing.Point(112, 64)
        Me.OptionCan.Text = "Cancel"

        Me.OptionOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.OptionOK.Location = New System.Drawing.Point(32, 64)
        Me.OptionOK.Text = "OK"

        Me.option_n.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.option_n.Location = New System.Drawing.Point(112, 32)
        Me.option_n.Size = New System.Drawing.Size(82, 24)
        Me.option_n.Text = "No"

        Me.option_y.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.option_y.Location = New System.Drawing.Point(40, 32)
        Me.option_y.Size = New System.Drawing.Size(82, 20)
        Me.option_y.Text = "Yes"


        Me.lblshowpnl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblshowpnl.ForeColor = System.Drawing.Color.Navy
        Me.lblshowpnl.Location = New System.Drawing.Point(8, 6)
        Me.lblshowpnl.Size = New System.Drawing.Size(190, 20)
        Me.lblshowpnl.Text = "Show Input Panel on Focus"
    End Sub
#Region "INPLACE LSTBOX-Panel"

    ''' <summary>
    ''' Builds the portrait list panel at 248 by 268. The panel's location is never set here. The
    ''' list box runs from y 4 to 230 (4 + 226), which leaves an 8-pixel gap above the button row at
    ''' y 238. That row ends at 262, inside the 268-pixel height.
    ''' </summary>
    Public Sub Create_InplaceUC_LBox_Pot()
        Me.Panel4lst.BackColor = System.Drawing.Color.White
        Me.Panel4lst.Controls.Add(lstbox)
        Me.Panel4lst.Size = New System.Drawing.Size(248, 268)
        Me.Panel4lst.Visible = False

        Me.lstbox.Location = New System.Drawing.Point(0, 4)
        Me.lstbox.Size = New System.Drawing.Size(240, 226)
        Me.lstbox.Visible = False


        ' Each call makes a new OK button; ImageList1 must hold at least four images: 0 and 1 for
        ' OK normal and pressed, 2 and 3 for Cancel.
        Me.unitok = New PictureButton
        ' Setting Parent puts the button inside Panel4lst, so it moves and hides together with the
        ' panel.
        Me.unitok.Parent = Me.Panel4lst
        Me.unitok.Bounds = New Rectangle(6, 238, 110, 24)
        Me.unitok.ForeColor = System.Drawing.Color.Black
        Me.unitok.BackgroundImage = Me.ImageList1.Images(0)
        Me.unitok.PressedImage = Me.ImageList1.Images(1)


        ' Cancel starts at x 124, which is 6 + 110 + 8, so the two 110-pixel buttons are 8 pixels
        ' apart.
        Me.butcnl = New PictureButton
        Me.butcnl.Parent = Me.Panel4lst
        Me.butcnl.Bounds = New Rectangle(124, 238, 110, 24)
        Me.butcnl.ForeColor = System.Drawing.Color.Black
        Me.butcnl.BackgroundImage = Me.ImageList1.Images(2)
        Me.butcnl.PressedImage = Me.ImageList1.Images(3)

        ' The list panel belongs to the form, not to a scroll panel, so it does not move with the
        ' scroll bars.
        Me.Controls.Add(Panel4lst)
    End Sub
    ''' <summary>
    ''' Only resizes the existing panel and buttons, so a create routine must have run first to
    ''' build unitok and butcnl.
    ''' </summary>
    Public Sub Create_InplaceUC_LBox_PotR()
        ' Resets only sizes and button bounds to the portrait values; visibility, colours and
        ' images stay as the create routine left them.
        Me.Panel4lst.Size = New System.Drawing.Size(248, 268)
        Me.lstbox.Size = New System.Drawing.Size(240, 226)
        Me.unitok.Bounds = New Rectangle(6, 238, 110, 24)
        Me.butcnl.Bounds = New Rectangle(124, 238, 110, 24)
        Me.Controls.Add(Panel4lst)
    End Sub
    ''' <summary>
    ''' Builds the landscape list panel at 320 by 188. The list box is 156 tall, and the buttons are
    ''' placed at y 160, just below it.
    ''' </summary>
    Public Sub Create_InplaceUC_LBox_Land()
        Me.Panel4lst.BackColor = System.Drawing.Color.White
        Me.Panel4lst.Controls.Add(lstbox)
        ' The list box location is not set in this layout, so it keeps whatever location it
        ' already has.
        Me.Panel4lst.Size = New System.Drawing.Size(320, 188)
        Me.Panel4lst.Visible = False

        Me.lstbox.Size = New System.Drawing.Size(316, 156)
        Me.lstbox.Visible = False


        Me.unitok = New PictureButton
        Me.unitok.Parent = Me.Panel4lst
        ' OK spans x 32 to 142 and Cancel spans 166 to 276, which leaves a 24-pixel gap between
        ' them in the 320-pixel panel.
        Me.unitok.Bounds = New Rectangle(32, 160, 110, 24)
        Me.unitok.ForeColor = System.Drawing.Color.Black
        Me.unitok.BackgroundImage = Me.ImageList1.Images(0)
        Me.unitok.PressedImage = Me.ImageList1.Images(1)

        Me.butcnl = New PictureButton
        Me.butcnl.Parent = Me.Panel4lst
        Me.butcnl.Bounds = New Rectangle(166, 160, 110, 24)
        Me.butcnl.ForeColor = System.Drawing.Color.Black
        Me.butcnl.BackgroundImage = Me.ImageList1.Images(2)
        Me.butcnl.PressedImage = Me.ImageList1.Images(3)

        Me.Controls.Add(Panel4lst)
    End Sub
    ''' <summary>
    ''' Only resizes the existing panel and buttons, so Create_InplaceUC_LBox_Land or another create
    ''' routine must have run first.
    ''' </summary>
    Public Sub Create_InplaceUC_LBox_LandR()
        ' Puts back the landscape sizes without creating new buttons, so unitok and butcnl keep
        ' their images and parent.
        Me.Panel4lst.Size = New System.Drawing.Size(320, 188)
        Me.lstbox.Size = New System.Drawing.Size(316, 156)
        Me.unitok.Bounds = New Rectangle(32, 160, 110, 24)
        Me.butcnl.Bounds = New Rectangle(166, 160, 110, 24)
        Me.Controls.Add(Panel4lst)
    End Sub
    ''' <summary>
    ''' Builds the square list panel at 240 by 188. The list box fills the full 240-pixel width, and
    ''' the buttons share the landscape row height at y 160.
    ''' </summary>
    Public Sub Create_InplaceUC_LBox_Sqr()
        Me.Panel4lst.BackColor = System.Drawing.Color.White
        Me.Panel4lst.Controls.Add(lstbox)
        Me.Panel4lst.Size = New System.Drawing.Size(240, 188)
        Me.Panel4lst.Visible = False

        Me.lstbox.Size = New System.Drawing.Size(240, 156)
        Me.lstbox.Visible = False


        Me.unitok = New PictureButton
        Me.unitok.Parent = Me.Panel4lst
        ' OK spans x 8 to 118 and Cancel spans 120 to 230, so the buttons are only 2 pixels apart.
        Me.unitok.Bounds = New Rectangle(8, 160, 110, 24)
        Me.unitok.ForeColor = System.Drawing.Color.Black
        Me.unitok.BackgroundImage = Me.ImageList1.Images(0)
        Me.unitok.PressedImage = Me.ImageList1.Images(1)


        Me.butcnl = New PictureButton
        Me.butcnl.Parent = Me.Panel4lst
        Me.butcnl.Bounds = New Rectangle(120, 160, 110, 24)
        Me.butcnl.ForeColor = System.Drawing.Color.Black
        Me.butcnl.BackgroundImage = Me.ImageList1.Images(2)
        Me.butcnl.PressedImage = Me.ImageList1.Images(3)

        Me.Controls.Add(Panel4lst)
    End Sub
#End Region
    ''' <summary>
    ''' Load runs in a fixed order. First comes the per-form initialization chosen by formid_elect,
    ''' then new shared controls, then the orientation layout and FitScreen. After those,
    ''' bool_Intialize is set so that Commonfrm_Resize starts acting, the saved preferences are
    ''' applied, and flgtemp_auto is reset.
    ''' </summary>
    Private Sub Commonfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' strnum is cleared on every load, so a value left by an earlier form does not carry over.
        strnum = Nothing
        ' A formid_elect with no match runs no initialization, but the layout and preferences
        ' below still run.
        If formid_elect = 858 Then
            Call Auto1_initialization()
        ElseIf formid_elect = 862 Then
            Call Auto2_initialization()
        ElseIf formid_elect = 860 Then
            Call Auto3_initialization()
        ElseIf formid_elect = 863 Then
            Call Auto4_initialization()
        ElseIf formid_elect = 861 Then
            Call Auto5_initialization()
        ElseIf formid_elect = 864 Then
            Call frm4SPResistor_initialization()
        End If
        ' Creates fresh instances of the shared controls; the layout routines called below add and
        ' position these, so this must run first.
        Call Controls_declaration()
        '----------------------------------S1-------------------------------------
        Try
            ' Any non-square screen counts as type 1 and uses Loadcontrols; only a screen with
            ' equal sides uses the square layout.
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width Or System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height < System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width Then
                ' The window state is set to Normal before the layout runs. Device_Type 1 records
                ' a non-square screen for any code that reads it later.
                Me.WindowState = System.Windows.Forms.FormWindowState.Normal
                Device_Type = 1
                Call Loadcontrols()
            ElseIf System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width Then
                Me.WindowState = System.Windows.Forms.FormWindowState.Normal
                Device_Type = 2
                ' Only equal sides reach this branch, e.g. a 240 by 240 screen, which sets
                ' Device_Type 2 and builds the square layout.
                Call Loadcontrols_Square()
            End If
        Catch ex As Exception

        End Try
        '-----------------------------------S1-----------------------------------
        FitScreen(Me)
        ' bool_Intialize is set only after the layout and FitScreen have run. Any resize events
        ' those steps raise therefore reach Commonfrm_Resize while the flag is still unset and are
        ' ignored.
        bool_Intialize = True
        ' Copies the saved status values into the working globals and falls back to defaults where
        ' a status is out of range.
        Call preferencefun()
        flgtemp_auto = 0
    End Sub
    ''' <summary>
    ''' Menu items appear in the order they are added.
    ''' </summary>
    Public Sub Add_menu_items()
        ' Fills MainMenu1 with the four items. The "|" at the end of three captions is part of the
        ' text that is shown.
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem1.Text = "Calc|"
        Me.MenuItem2.Text = "Save|"
        Me.MenuItem3.Text = "Clear|"
        Me.MenuItem5.Text = "Options"
    End Sub

    ''' <summary>
    ''' Turns three saved status numbers into working values, each with a default. If us_met_status
    ''' is not 1 or 2, strunitmode becomes 1. If Ans_prefer_status is not 1, 2 or 3, Ans_prefer
    ''' becomes 3. If iputpnl_yn_status is not 1 or 2, iputpanel_y_n becomes 1. For example,
    ''' us_met_status 0 checks metric and sets strunitmode to 1.
    ''' </summary>
    Public Sub preferencefun()
        ' A new settings form is created only so its radio buttons mirror the saved values; it is
        ' not shown here.
        Dim remember_visible As New frmMainSettings
        ' Status 1 checks the metric radio and 2 checks the US radio. The status itself is copied
        ' into strunitmode.
        If us_met_status = 1 Then
            remember_visible.radio_metric.Checked = True
            remember_visible.radio_us.Checked = False
            strunitmode = us_met_status
        ElseIf us_met_status = 2 Then
            remember_visible.radio_metric.Checked = False
            remember_visible.radio_us.Checked = True
            strunitmode = us_met_status
        Else
            remember_visible.radio_metric.Checked = True
            remember_visible.radio_us.Checked = False
            strunitmode = 1
        End If

        ' Status 3 selects normal, 2 selects scientific and 1 selects fixed answer format, each
        ' copied into Ans_prefer.
        If Ans_prefer_status = 3 Then
            remember_visible.radio_normal.Checked = True
            remember_visible.radio_sci.Checked = False
            remember_visible.radio_fix.Checked = False
            Ans_prefer = Ans_prefer_status
        ElseIf Ans_prefer_status = 2 Then
            remember_visible.radio_normal.Checked = False
            remember_visible.radio_sci.Checked = True
            remember_visible.radio_fix.Checked = False
            Ans_prefer = Ans_prefer_status
        ElseIf Ans_prefer_status = 1 Then
            remember_visible.radio_normal.Checked = False
            remember_visible.radio_sci.Checked = False
            remember_visible.radio_fix.Checked = True
            Ans_prefer = Ans_prefer_status
            ' DecPoint is assigned only in this branch; with any other answer format it keeps
            ' whatever value it already held.
            DecPoint = DecPoint_status
            ' DecPoint is used directly as an index into Combo_dec.Items, so it must lie between 0
            ' and the item count minus one. Only the fixed-format branch copies the saved decimal
            ' places.
            remember_visible.Combo_dec.SelectedItem = remember_visible.Combo_dec.Items.Item(DecPoint)
        Else
            remember_visible.radio_normal.Checked = True
            remember_visible.radio_sci.Checked = False
            remember_visible.radio_fix.Checked = False
            Ans_prefer = 3
        End If
        ' Status 1 checks Yes and 2 checks No for the input panel. The status is copied into
        ' iputpanel_y_n.
        If iputpnl_yn_status = 1 Then
            remember_visible.Y_iputpanel.Checked = True
            remember_visible.N_iputpanel.Checked = False
            iputpanel_y_n = iputpnl_yn_status
        ElseIf iputpnl_yn_status = 2 Then
            remember_visible.Y_iputpanel.Checked = False
            remember_visible.N_iputpanel.Checked = True
            iputpanel_y_n = iputpnl_yn_status
        Else
            remember_visible.Y_iputpanel.Checked = True
            remember_visible.N_iputpanel.Checked = False
            iputpanel_y_n = 1
        End If
        ' The radio and combo settings made above end with the disposed form; the values that last
        ' are the globals assigned in each branch.
        remember_visible.Dispose()
    End Sub
    ''' <summary>
    ''' Reacts to orientation changes by comparing the primary screen's bounds, not the form's size.
    ''' This handler only ever clears bool_Potrait and bool_LandScape. While the flag for the
    ''' current orientation is True, the relayout is skipped.
    ''' </summary>
    Private Sub Commonfrm_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' bool_msg swallows exactly one resize event and is then cleared, so the next resize
            ' is handled normally.
            If bool_msg = True Then
                bool_msg = False
                Exit Sub
            End If
            ' Resize events that arrive during Load are ignored until the first layout has been
            ' built.
            If Not bool_Intialize = True Then
                Exit Sub
            End If
            ' For example, a 320 by 240 screen takes this branch. A later resize on a 240 by 320
            ' screen takes the portrait branch instead.
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                If bool_LandScape = False Then
                    ' preventres skips one orientation change and is then cleared; bool_LandScape
                    ' stays False, so the next landscape resize still runs the relayout.
                    If preventres = True Then
                        preventres = False
                        Exit Sub
                    End If
                    ' The title and keyboard panels are hidden and the tab control shown before
                    ' relayout, so the new layout starts from the tab view.
                    Me.pnltitle.Visible = False
                    Me.Pnlkeybrdnew.Visible = False
                    Me.TabControl1.Visible = True
                    ' Later orientation changes use LandScape_resize, while the first layout at
                    ' load went through Loadcontrols and LandScape.
                    Call LandScape_resize()
                End If
                ' A square screen matches neither branch, so neither the relayout nor these flag
                ' resets happen.
                bool_Potrait = False
            ElseIf System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width < System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                ' This mirrors the landscape branch: preventres can skip one change, and otherwise
                ' the panels reset to the tab view before Potrait_resize runs.
                If Not bool_Potrait Then
                    If preventres = True Then
                        preventres = False
                        Exit Sub
                    End If
                    Me.pnltitle.Visible = False
                    Me.Pnlkeybrdnew.Visible = False
                    Me.TabControl1.Visible = True
                    Call Potrait_resize()
                End If
                ' Clearing bool_LandScape lets a later return to landscape run LandScape_resize
                ' again.
                bool_LandScape = False
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shrinks the tab control and both scroll bars while the input panel is enabled and restores
    ''' them when it is disabled. Which heights apply depends on the form's exact size at that
    ''' moment.
    ''' </summary>
    Private Sub InputPanel1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputPanel1.EnabledChanged
        Try
            ' Heights change only when the form has exactly one of these sizes; any other size
            ' leaves them as they are. Showing the input panel takes 79 pixels off each control,
            ' e.g. 267 - 79 = 188 for the tab control and 216 - 79 = 137 for the scroll bars.
            If Me.Height = 268 And Me.Width = 240 Then
                ' On a 240 by 268 form, a disabled input panel restores full heights: 267 for the
                ' tab control and 216 for each scroll bar.
                If InputPanel1.Enabled = False Then
                    Me.TabControl1.Height = 267
                    Me.VScrollBar1.Height = 216
                    Me.VScrollBar2.Height = 216
                Else
                    Me.TabControl1.Height = 267 - 79
                    Me.VScrollBar1.Height = 216 - 79
                    Me.VScrollBar2.Height = 216 - 79
                End If
            ElseIf Me.Height = 188 And Me.Width = 320 Then
                If InputPanel1.Enabled = False Then
                    Me.TabControl1.Height = 187
                    Me.VScrollBar1.Height = 136
                    Me.VScrollBar2.Height = 136
                Else
                    Me.TabControl1.Height = 187 - 79
                    Me.VScrollBar1.Height = 136 - 79
                    Me.VScrollBar2.Height = 136 - 79
                End If
            ElseIf Me.Height = 240 And Me.Width = 240 Or Me.Height = 240 And Me.Width = 188 Or Me.Height = 188 And Me.Width = 240 Or Me.Height = 214 And Me.Width = 240 Or Me.Height = 240 And Me.Width = 214 Then
                If InputPanel1.Enabled = False Then
                    ' The scroll bars get 135 here, one pixel less than the 320 by 188 case, so
                    ' with the input panel shown they drop to 56.
                    Me.TabControl1.Height = 187
                    Me.VScrollBar1.Height = 135
                    Me.VScrollBar2.Height = 135
                Else
                    Me.TabControl1.Height = 187 - 79
                    Me.VScrollBar1.Height = 135 - 79
                    Me.VScrollBar2.Height = 135 - 79
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The panel is moved rather than scrolled natively, so how far it can travel depends on
    ''' VScrollBar1's value range. Reaching content further down needs a larger range on the bar.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' The panel moves 2 pixels per scroll unit upward, e.g. Value 10 puts its top at -20.
        Me.Panelscroll1.Top = -1 * (Me.VScrollBar1.Value * 2)
    End Sub
    ''' <summary>
    ''' Same rule for Panelscroll2, driven by VScrollBar2: Value 5 puts its top at -10.
    ''' </summary>
    Private Sub VScrollBar2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar2.ValueChanged
        Me.Panelscroll2.Top = -1 * (Me.VScrollBar2.Value * 2)
    End Sub
    ''' <summary>
    ''' Clears the three inputs and four outputs; Auto2_clear and Auto3_clear each clear fewer
    ''' fields.
    ''' </summary>
    Public Sub Auto1_clear()
        ' Setting each box to an empty string removes user input and computed output together, so
        ' nothing from the last calculation stays on screen.
        Me.txtValues0.Text = ""
        Me.txtValues1.Text = ""
        Me.txtValues2.Text = ""
        Me.txtValOP0.Text = ""
        Me.txtValOP1.Text = ""
        Me.txtValOP2.Text = ""
        Me.txtValOP3.Text = ""
    End Sub
    ''' <summary>
    ''' txtValues2, txtValOP2 and txtValOP3 are left untouched, so any text in them stays after this
    ''' clear.
    ''' </summary>
    Public Sub Auto2_clear()
        Me.txtValues0.Text = ""
        Me.txtValues1.Text = ""
        Me.txtValOP0.Text = ""
        Me.txtValOP1.Text = ""
    End Sub
    ''' <summary>
    ''' Only one output is cleared; txtValOP1 through txtValOP3 keep their text.
    ''' </summary>
    Public Sub Auto3_clear()
        Me.txtValues0.Text = ""
        Me.txtValues1.Text = ""
        Me.txtValues2.Text = ""
        Me.txtValOP0.Text = ""
    End Sub
End Class

' Builds this form's controls at load time, picks a rectangular or square layout by comparing
' screen height and width, then copies stored preferences into working variables. Load runs in a
' fixed order: controls are created first, then laid out, then bool_Intialize is set, which lets
' later Resize events switch between landscape and portrait routines. bool_LandScape and
' bool_Potrait record which orientation has already been laid out, so repeated Resize events in
' the same orientation do nothing. A single entry box, txtCommon, mirrors whichever of four value
' boxes txt_input_id selects, and lblTitle shows that value as "label = text".
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.WindowsCE.Forms

Partial Public Class frm444AUTO
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    ''' <summary>
    ''' The order matters: fields must hold live controls before any layout routine touches them,
    ''' and the initialized flag must be set only after layout so Resize cannot relayout a
    ''' half-built form.
    ''' </summary>
    Private Sub frm444_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'if the previous main input values are present delete them 
        strnum = Nothing
        'controls declared to be used for displaying main input values along with title
        Controls_declaration()

        ' Any exception raised while laying out is swallowed here, so FitScreen and the preference
        ' copy still run even if layout stopped partway.
        Try
            ' The two comparisons together mean "any non-square screen", recorded as Device_Type
            ' 1; Loadcontrols then decides between landscape and portrait itself. For example,
            ' 240x320 or 320x240 take this branch, while 240x240 takes the square branch with
            ' Device_Type 2.
            If (Screen.PrimaryScreen.Bounds.Height > Screen.PrimaryScreen.Bounds.Width) OrElse (Screen.PrimaryScreen.Bounds.Height < Screen.PrimaryScreen.Bounds.Width) Then
                Me.WindowState = FormWindowState.Normal
                Device_Type = 1
                Loadcontrols()
            ElseIf (Screen.PrimaryScreen.Bounds.Height = Screen.PrimaryScreen.Bounds.Width) Then
                Me.WindowState = FormWindowState.Normal
                Device_Type = 2
                Loadcontrols_Square()
            End If
        Catch
        End Try
        FitScreen(Me)

        ' Until this is True, frm444_Resize ignores every event, including any raised while
        ' controls are being sized during Load.
        bool_Intialize = True

        'if previous main menu setting are stored in registry copy to default variables
        preferencefun()

    End Sub
    ''' <summary>
    ''' Only creates new instances; nothing here sets a parent, position or text. The layout
    ''' routines and Options_panel_* routines do that, so this must run before them, as Load does.
    ''' </summary>
    Public Sub Controls_declaration()
        lblvalues1 = New Label
        lblvalues2 = New Label
        txtValues1 = New TextBox
        lblvalues3 = New Label
        txtValues3 = New TextBox
        MainMenu1 = New MainMenu
        MenuItem1 = New MenuItem
        MenuItem3 = New MenuItem
        MenuItem4 = New MenuItem
        MenuItem5 = New MenuItem
        lblvalues4 = New Label
        txtValues2 = New TextBox
        txtValues4 = New TextBox
        Label1 = New Label
        Panelscroll1 = New Panel
        Paneliput = New Panel
        lblTitle = New TextBox
        VScrollBar1 = New VScrollBar
        Pnlkeybrdnew = New Panel
        txtCommon = New TextBox
        Panel6 = New Panel
        Panel18 = New Panel
        Panelsave = New Panel
        Label2 = New Label
        TextBox3 = New TextBox
        Buttonsave = New Button
        Buttoncancel = New Button

        ' These five option controls are only placed on pnl_options when an Options_panel_*
        ' routine runs.
        pnl_options = New Panel
        OptionCan = New Button
        OptionOK = New Button
        option_n = New RadioButton
        option_y = New RadioButton
        lblshowpnl = New Label


        Panel4 = New Panel
        lstbox = New ListBox

    End Sub

    ''' <summary>
    ''' Lays out the keypad for square screens as a grid of 45x23 buttons on a 44-pixel horizontal
    ''' and 24-pixel vertical pitch, so neighbours overlap by one pixel. Digits use columns x=0, 44
    ''' and 88, with rows y=32 (7, 8, 9), 56 (4, 5, 6), 80 (1, 2, 3) and 104 (0 and two more keys).
    ''' Function keys fill columns x=132 and 176. Each button takes an image pair from ImListsq: an
    ''' even index for the normal look and the next odd index when pressed, e.g. but_5 uses 12 and
    ''' 13.
    ''' </summary>
    Public Sub sqare_Panelnokey()

        ' Image indices follow the list's order, not screen position: this key at x=88 uses pair
        ' 0/1, while but_ad at x=44 uses pair 22/23.
        but_dec = New PictureButton
        but_dec.Parent = Pnlkeybrdnew
        but_dec.Bounds = New Rectangle(88, 104, 45, 23)
        but_dec.ForeColor = Color.Black
        but_dec.BackgroundImage = ImListsq.Images(0)
        but_dec.PressedImage = ImListsq.Images(1)

        but_ad = New PictureButton
        but_ad.Parent = Pnlkeybrdnew
        but_ad.Bounds = New Rectangle(44, 104, 45, 23)
        but_ad.ForeColor = Color.Black
        but_ad.BackgroundImage = ImListsq.Images(22)
        but_ad.PressedImage = ImListsq.Images(23)

        but_0 = New PictureButton
        but_0.Parent = Pnlkeybrdnew
        but_0.Bounds = New Rectangle(0, 104, 45, 23)
        but_0.ForeColor = Color.Black
        but_0.BackgroundImage = ImListsq.Images(2)
        but_0.PressedImage = ImListsq.Images(3)

        but_1 = New PictureButton
        but_1.Parent = Pnlkeybrdnew
        but_1.Bounds = New Rectangle(0, 80, 45, 23)
        but_1.ForeColor = Color.Black
        but_1.BackgroundImage = ImListsq.Images(4)
        but_1.PressedImage = ImListsq.Images(5)

        but_2 = New PictureButton
        but_2.Parent = Pnlkeybrdnew
        but_2.Bounds = New Rectangle(44, 80, 45, 23)
        but_2.ForeColor = Color.Black
        but_2.BackgroundImage = ImListsq.Images(6)
        but_2.PressedImage = ImListsq.Images(7)

        but_3 = New PictureButton
        but_3.Parent = Pnlkeybrdnew
        but_3.Bounds = New Rectangle(88, 80, 45, 23)
        but_3.ForeColor = Color.Black
        but_3.BackgroundImage = ImListsq.Images(8)
        but_3.PressedImage = ImListsq.Images(9)

        but_4 = New PictureButton
        but_4.Parent = Pnlkeybrdnew
        but_4.Bounds = New Rectangle(0, 56, 45, 23)
        but_4.ForeColor = Color.Black
        but_4.BackgroundImage = ImListsq.Images(10)
        but_4.PressedImage = ImListsq.Images(11)

        but_5 = New PictureButton
        but_5.Parent = Pnlkeybrdnew
        but_5.Bounds = New Rectangle(44, 56, 45, 23)
        but_5.ForeColor = Color.Black
        but_5.BackgroundImage = ImListsq.Images(12)
        but_5.PressedImage = ImListsq.Images(13)

        but_6 = New PictureButton
        but_6.Parent = Pnlkeybrdnew
        but_6.Bounds = New Rectangle(88, 56, 45, 23)
        but_6.ForeColor = Color.Black
        but_6.BackgroundImage = ImListsq.Images(14)
        but_6.PressedImage = ImListsq.Images(15)

        but_7 = New PictureButton
        but_7.Parent = Pnlkeybrdnew
        but_7.Bounds = New Rectangle(0, 32, 45, 23)
        but_7.ForeColor = Color.Black
        but_7.BackgroundImage = ImListsq.Images(16)
        but_7.PressedImage = ImListsq.Images(17)

        but_8 = New PictureButton
        but_8.Parent = Pnlkeybrdnew
        but_8.Bounds = New Rectangle(44, 32, 45, 23)
        but_8.ForeColor = Color.Black
        but_8.BackgroundImage = ImListsq.Images(18)
        but_8.PressedImage = ImListsq.Images(19)

        but_9 = New PictureButton
        but_9.Parent = Pnlkeybrdnew
        but_9.Bounds = New Rectangle(88, 32, 45, 23)
        but_9.ForeColor = Color.Black
        but_9.BackgroundImage = ImListsq.Images(20)
        but_9.PressedImage = ImListsq.Images(21)

        but_pi = New PictureButton
        but_pi.Parent = Pnlkeybrdnew
        but_pi.Bounds = New Rectangle(132, 32, 45, 23)
        but_pi.ForeColor = Color.Black
        but_pi.BackgroundImage = ImListsq.Images(24)
        but_pi.PressedImage = ImListsq.Images(25)

        but_e = New PictureButton
        but_e.Parent = Pnlkeybrdnew
        but_e.Bounds = New Rectangle(176, 32, 45, 23)
        but_e.ForeColor = Color.Black
        but_e.BackgroundImage = ImListsq.Images(26)
        but_e.PressedImage = ImListsq.Images(27)

        but_clr = New PictureButton
        but_clr.Parent = Pnlkeybrdnew
        but_clr.Bounds = New Rectangle(132, 56, 45, 23)
        but_clr.ForeColor = Color.Black
        but_clr.BackgroundImage = ImListsq.Images(28)
        but_clr.PressedImage = ImListsq.Images(29)

        but_uconv = New PictureButton
        but_uconv.Parent = Pnlkeybrdnew
        but_uconv.Bounds = New Rectangle(176, 56, 45, 23)
        but_uconv.ForeColor = Color.Black
        but_uconv.BackgroundImage = ImListsq.Images(30)
        but_uconv.PressedImage = ImListsq.Images(31)

        but_bcsp = New PictureButton
        but_bcsp.Parent = Pnlkeybrdnew
        but_bcsp.Bounds = New Rectangle(132, 80, 45, 23)
        but_bcsp.ForeColor = Color.Black
        but_bcsp.BackgroundImage = ImListsq.Images(32)
        but_bcsp.PressedImage = ImListsq.Images(33)

        but_c = New PictureButton
        but_c.Parent = Pnlkeybrdnew
        but_c.Bounds = New Rectangle(176, 80, 45, 23)
        but_c.ForeColor = Color.Black
        but_c.BackgroundImage = ImListsq.Images(34)
        but_c.PressedImage = ImListsq.Images(35)

        ' Width 89 equals two 45-pixel columns minus the one-pixel overlap, so this key spans both
        ' function columns (x=132 to 220). It takes its images from ImListsqok rather than
        ' ImListsq.
        but_ok = New PictureButton
        but_ok.Parent = Pnlkeybrdnew
        but_ok.Bounds = New Rectangle(132, 104, 89, 23)
        but_ok.ForeColor = Color.Black
        but_ok.BackgroundImage = ImListsqok.Images(0)
        but_ok.PressedImage = ImListsqok.Images(1)

    End Sub
    ''' <summary>
    ''' The three Options_panel_* routines add the same five controls, set the same texts and fonts,
    ''' and leave the panel hidden; they differ only in geometry. The portrait version uses a
    ''' 216x122 panel at (9,80), stacks Yes over No at x=80, and puts OK and Cancel on the bottom
    ''' row at y=96.
    ''' </summary>
    Public Sub Options_panel_potrait()
        pnl_options.BackColor = Color.White

        pnl_options.Controls.Add(OptionCan)
        pnl_options.Controls.Add(OptionOK)
        pnl_options.Controls.Add(option_n)
        pnl_options.Controls.Add(option_y)
        pnl_options.Controls.Add(lblshowpnl)

        pnl_options.Location = New Point(9, 80)
        pnl_options.Size = New Size(216, 122)
        pnl_options.Visible = False

        OptionCan.Font = New Font("Tahoma", 9.75, FontStyle.Bold)
        OptionCan.Location = New Point(112, 96)
        OptionCan.Text = "Cancel"

        OptionOK.Font = New Font("Tahoma", 9.75, FontStyle.Bold)
        OptionOK.Location = New Point(32, 96)
        OptionOK.Text = "OK"

        option_n.Font = New Font("Tahoma", 9, FontStyle.Bold)
        option_n.Location = New Point(80, 64)
        option_n.Size = New Size(82, 20)
        option_n.Text = "No"

        option_y.Font = New Font("Tahoma", 9, FontStyle.Bold)
        option_y.Location = New Point(80, 32)
        option_y.Size = New Size(82, 20)
        option_y.Text = "Yes"

        lblshowpnl.Font = New Font("Tahoma", 9.75, FontStyle.Bold)
        lblshowpnl.ForeColor = Color.Navy
        lblshowpnl.Location = New Point(20, 8)
        lblshowpnl.Size = New Size(192, 20)
        lblshowpnl.Text = "Show Input Panel on Focus"
    End Sub
    ''' <summary>
    ''' Landscape panel is wider but shorter (260x110 at (24,36)), so the buttons move up to y=80
    ''' and the radio buttons shift right to x=104.
    ''' </summary>
    Public Sub Options_panel_land()
        pnl_options.BackColor = Color.White

        pnl_options.Controls.Add(OptionCan)
        pnl_options.Controls.Add(OptionOK)
        pnl_options.Controls.Add(option_n)
        pnl_options.Controls.Add(option_y)
        pnl_options.Controls.Add(lblshowpnl)

        pnl_options.Location = New Point(24, 36)
        pnl_options.Size = New Size(260, 110)
        pnl_options.Visible = False

        OptionCan.Font = New Font("Tahoma", 9.75, FontStyle.Bold)
        OptionCan.Location = New Point(144, 80)
        OptionCan.Text = "Cancel"

        OptionOK.Font = New Font("Tahoma", 9.75, FontStyle.Bold)
        OptionOK.Location = New Point(40, 80)
        OptionOK.Text = "OK"

        option_n.Font = New Font("Tahoma", 9, FontStyle.Bold)
        option_n.Location = New Point(104, 56)
        option_n.Size = New Size(82, 20)
        option_n.Text = "No"

        option_y.Font = New Font("Tahoma", 9, FontStyle.Bold)
        option_y.Location = New Point(104, 32)
        option_y.Size = New Size(82, 20)
        option_y.Text = "Yes"

        lblshowpnl.Font = New Font("Tahoma", 9.75, FontStyle.Bold)
        lblshowpnl.ForeColor = Color.Navy
        lblshowpnl.Location = New Point(40, 8)
        lblshowpnl.Size = New Size(192, 20)
        lblshowpnl.Text = "Show Input Panel on Focus"
    End Sub
    ''' <summary>
    ''' The square panel is the smallest (202x86), so Yes and No sit side by side on one row at y=32
    ''' instead of being stacked, leaving y=64 for OK and Cancel.
    ''' </summary>
    Public Sub Options_panel_square()
        pnl_options.BackColor = Color.White

        pnl_options.Controls.Add(OptionCan)
        pnl_options.Controls.Add(OptionOK)
        pnl_options.Controls.Add(option_n)
        pnl_options.Controls.Add(option_y)
        pnl_options.Controls.Add(lblshowpnl)

        pnl_options.Location = New Point(11, 58)
        pnl_options.Size = New Size(202, 86)
        pnl_options.Visible = False

        OptionCan.Font = New Font("Tahoma", 9.75, FontStyle.Bold)
        OptionCan.Location = New Point(112, 64)
        OptionCan.Text = "Cancel"

        OptionOK.Font = New Font("Tahoma", 9.75, FontStyle.Bold)
        OptionOK.Location = New Point(32, 64)
        OptionOK.Text = "OK"

        option_n.Font = New Font("Tahoma", 9, FontStyle.Bold)
        option_n.Location = New Point(112, 32)
        option_n.Size = New Size(82, 24)
        option_n.Text = "No"

        option_y.Font = New Font("Tahoma", 9, FontStyle.Bold)
        option_y.Location = New Point(40, 32)
        option_y.Size = New Size(82, 20)
        option_y.Text = "Yes"

        lblshowpnl.Font = New Font("Tahoma", 9.75, FontStyle.Bold)
        lblshowpnl.ForeColor = Color.Navy
        lblshowpnl.Location = New Point(8, 6)
        lblshowpnl.Size = New Size(190, 20)
        lblshowpnl.Text = "Show Input Panel on Focus"
    End Sub

    ''' <summary>
    ''' Relays out only after Load has finished. Rotating to 320x240 (width greater) calls
    ''' LandScape_resize unless bool_LandScape is already set, then clears bool_Potrait. A screen
    ''' with equal width and height matches neither branch and nothing changes. Exceptions are
    ''' swallowed, so a failed relayout leaves the form as it was.
    ''' </summary>
    Private Sub frm444_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        'when ever form is resized -potrait and landscape
        'operations are carried out
        Try

            If bool_Intialize = True Then

                If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then
                    If bool_LandScape = False Then
                        LandScape_resize()
                    End If
                    ' Clearing the opposite orientation's flag is what lets the next rotation back
                    ' to portrait trigger Potrait_resize again.
                    bool_Potrait = False
                ElseIf (Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height) Then
                    If bool_Potrait = False Then
                        Potrait_resize()
                    End If
                    bool_LandScape = False
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Dynamic create Potrait and Landscape"

    ''' <summary>
    ''' Chooses the first rectangular layout. Equal width and height match neither branch, but Load
    ''' sends square screens to Loadcontrols_Square instead of calling this.
    ''' </summary>
    Public Sub Loadcontrols()
        'changes vary for the user for different device screen sizes
        Try
            If (Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height) Then
                LandScape()
            ElseIf (Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height) Then
                Potrait()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds the four items in this order, which fixes their order in the menu. The trailing "|" is
    ''' part of the displayed text and separates each item from the next one.
    ''' </summary>
    Public Sub Add_menu_items()
        MainMenu1.MenuItems.Add(MenuItem1)
        MainMenu1.MenuItems.Add(MenuItem3)
        MainMenu1.MenuItems.Add(MenuItem4)
        MainMenu1.MenuItems.Add(MenuItem5)
        MenuItem1.Text = "Calc|"
        MenuItem3.Text = "Save|"
        MenuItem4.Text = "Clear|"
        MenuItem5.Text = "Options"
    End Sub

#End Region

    ''' <summary>
    ''' Keeps the title in step as the user types. txt_input_id picks the label (1 to 4); any other
    ''' value leaves lblTitle unchanged. Example: with id 2, lblvalues2 showing "Length" and
    ''' txtCommon holding "12", the title becomes "Length = 12".
    ''' </summary>
    Private Sub txtCommon_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCommon.TextChanged
        If txt_input_id = 1 Then
            lblTitle.Text = lblvalues1.Text + " = " + txtCommon.Text
        ElseIf txt_input_id = 2 Then
            lblTitle.Text = lblvalues2.Text + " = " + txtCommon.Text
        ElseIf txt_input_id = 3 Then
            lblTitle.Text = lblvalues3.Text + " = " + txtCommon.Text
        ElseIf txt_input_id = 4 Then
            lblTitle.Text = lblvalues4.Text + " = " + txtCommon.Text
        End If
    End Sub

    ''' <summary>
    ''' Loads the value box chosen by txt_input_id into txtCommon and shows the keypad above
    ''' everything else. Setting txtCommon.Text fires txtCommon_TextChanged, which rewrites lblTitle
    ''' to the same string built here. An empty value gives a title ending in " = " and clears
    ''' txtCommon, so text from the previous field never carries over.
    ''' </summary>
    Public Sub panel_invoke()


        If txt_input_id = 1 Then
            If Len(txtValues1.Text) > 0 Then
                lblTitle.Text = lblvalues1.Text + " = " + txtValues1.Text
                txtCommon.Text = txtValues1.Text
            Else
                lblTitle.Text = lblvalues1.Text + " = "
                txtCommon.Text = ""
            End If
        End If
        If txt_input_id = 2 Then
            If Len(txtValues2.Text) > 0 Then
                lblTitle.Text = lblvalues2.Text + " = " + txtValues2.Text
                txtCommon.Text = txtValues2.Text
            Else
                lblTitle.Text = lblvalues2.Text + " = "
                txtCommon.Text = ""
            End If
        End If
        If txt_input_id = 3 Then
            If Len(txtValues3.Text) > 0 Then
                lblTitle.Text = lblvalues3.Text + " = " + txtValues3.Text
                txtCommon.Text = txtValues3.Text
            Else
                lblTitle.Text = lblvalues3.Text + " = "
                txtCommon.Text = ""
            End If
        End If
        If txt_input_id = 4 Then
            If Len(txtValues4.Text) > 0 Then
                lblTitle.Text = lblvalues4.Text + " = " + txtValues4.Text
                txtCommon.Text = txtValues4.Text
            Else
                lblTitle.Text = lblvalues4.Text + " = "
                txtCommon.Text = ""
            End If
        End If
        ' The keypad is shown at (0,34) even when txt_input_id is outside 1 to 4; in that case
        ' txtCommon and lblTitle keep their previous contents.
        Pnlkeybrdnew.Visible = True
        Pnlkeybrdnew.BringToFront()
        Pnlkeybrdnew.Top = 34
        Pnlkeybrdnew.Left = 0
    End Sub
    ''' <summary>
    ''' Turns the stored status codes into the working preference variables, using defaults for any
    ''' unrecognised code such as 0. A temporary frmMainSettings instance has its radio buttons set
    ''' alongside and is disposed at the end.
    ''' </summary>
    Public Sub preferencefun()
        Dim tempsf As New frmMainSettings

        ' Unit mode: codes 1 and 2 are copied as they are; any other code falls back to 1 with the
        ' metric radio selected.
        If us_met_status = 1 Then
            tempsf.radio_metric.Checked = True
            tempsf.radio_us.Checked = False
            strunitmode = us_met_status
        ElseIf us_met_status = 2 Then
            tempsf.radio_metric.Checked = False
            tempsf.radio_us.Checked = True
            strunitmode = us_met_status
        Else
            tempsf.radio_metric.Checked = True
            tempsf.radio_us.Checked = False
            strunitmode = 1
        End If
        ' Answer format codes are 3 for normal, 2 for scientific and 1 for fixed, with any other
        ' code defaulting to 3. Only the fixed format also copies a decimal-place setting.
        If Ans_prefer_status = 3 Then
            tempsf.radio_normal.Checked = True
            tempsf.radio_sci.Checked = False
            tempsf.radio_fix.Checked = False
            Ans_prefer = Ans_prefer_status

        ElseIf Ans_prefer_status = 2 Then
            tempsf.radio_normal.Checked = False
            tempsf.radio_sci.Checked = True
            tempsf.radio_fix.Checked = False
            Ans_prefer = Ans_prefer_status

        ElseIf Ans_prefer_status = 1 Then
            tempsf.radio_normal.Checked = False
            tempsf.radio_sci.Checked = False
            tempsf.radio_fix.Checked = True
            Ans_prefer = Ans_prefer_status
            DecPoint = DecPoint_status
            ' DecPoint_status must be a valid index into Combo_dec.Items. Otherwise the indexer
            ' throws, and because nothing here catches it, the exception leaves Load without being
            ' handled there.
            tempsf.Combo_dec.SelectedItem = tempsf.Combo_dec.Items(DecPoint)
        Else
            tempsf.radio_normal.Checked = True
            tempsf.radio_sci.Checked = False
            tempsf.radio_fix.Checked = False
            Ans_prefer = 3


        End If
        ' Input-panel preference: 1 means yes and 2 means no, the same choice the options panel
        ' offers as "Show Input Panel on Focus". Any other code defaults to yes (1).
        If iputpnl_yn_status = 1 Then
            tempsf.Y_iputpanel.Checked = True
            tempsf.N_iputpanel.Checked = False
            iputpanel_y_n = iputpnl_yn_status
        ElseIf iputpnl_yn_status = 2 Then
            tempsf.Y_iputpanel.Checked = False
            tempsf.N_iputpanel.Checked = True
            iputpanel_y_n = iputpnl_yn_status
        Else
            tempsf.Y_iputpanel.Checked = True
            tempsf.N_iputpanel.Checked = False
            iputpanel_y_n = 1

        End If
        ' The temporary settings form is released here; only the module-level variables set above
        ' remain afterwards.
        tempsf.Dispose()

    End Sub
End Class

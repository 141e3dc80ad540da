' Lays out the same set of input, save-prompt, list and title controls for this form in two
' geometries: LandScape for a 314-px-wide client and Potrait for a 240-px-wide one. Each method
' re-parents fields into their host panels, sizes and positions them, builds a fresh pair of
' PictureButton instances for the list panel, calls helper routines for menu items, the options
' panel and a no-keyboard panel, and ends by adding the top-level panels to the form. Several
' sizes depend on the form's Height and Width at the time of the call, so the form's size must
' already be set when either method runs. The keyboard, save and list panels start hidden.
Partial Public Class frm444AUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Widths here fit a 320-px (or 400-px) client: labels take 166 px on the left and value boxes
    ''' start at x 176, so each 120-px field ends at x 296.
    ''' </summary>
    Sub LandScape()
		Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)
       
		' txtCommon is hosted by the keyboard panel, so its Location below is relative to that
		' panel and it is hidden whenever the panel is.
		Pnlkeybrdnew.Controls.Add(txtCommon)
        Pnlkeybrdnew.Location = New Point(0, 34)
		Pnlkeybrdnew.Size = New Size(306, 127)
        Pnlkeybrdnew.Visible = False

        txtCommon.Location = New Point(0, 1)
        txtCommon.Multiline = True
		txtCommon.Size = New Size(304, 28)
		txtCommon.Text = ""

		' Rows are 26 px apart (labels at y 64, 90, 116, 142), and each 22-px box sits 2 px higher
		' than its 20-px label so the two share a line.
		lblvalues1.Location = New Point(2, 64)
		lblvalues1.Size = New Size(166, 20)
		lblvalues1.TextAlign = 1
		
		lblvalues2.Location = New Point(2, 90)
		lblvalues2.Size = New Size(166, 20)
		lblvalues2.TextAlign = 1

		txtValues1.Location = New Point(176, 62)
		txtValues1.Size = New Size(120, 22)
		txtValues1.Text = ""
		
		lblvalues3.Location = New Point(2, 116)
		lblvalues3.Size = New Size(166, 20)
		lblvalues3.TextAlign = 1


		txtValues3.Location = New Point(176, 114)
		txtValues3.Size = New Size(120, 22)
		txtValues3.Text = ""

		' Panelsave is a file-name prompt with a caption, a name box and Save/Cancel buttons, with
		' Panel18 as a 1-px black line down its left edge; Save ends at x 92 and Cancel at x 224
		' inside the 260-px panel.
		Panelsave.BackColor = Color.White
		Panelsave.Controls.Add(Panel18)
		Panelsave.Controls.Add(Label2)
		Panelsave.Controls.Add(TextBox3)
		Panelsave.Controls.Add(Buttonsave)
		Panelsave.Controls.Add(Buttoncancel)
		Panelsave.Location = New Point(24, 36)
		Panelsave.Size = New Size(260, 110)
        Panelsave.Visible = False

		Panel18.BackColor = Color.Black
		Panel18.Location = New Point(0, 2)
		Panel18.Size = New Size(1, 102)

        Label2.Font = New Font("Tahoma", 12, FontStyle.Regular)
		Label2.ForeColor = Color.Black
		Label2.Location = New Point(6, 6)
		Label2.Size = New Size(250, 22)
		Label2.Text = "File Name :"

		TextBox3.Location = New Point(4, 36)
		TextBox3.Size = New Size(252, 22)
		TextBox3.Text = ""

        Buttonsave.Font = New Font("Tahoma", 9, FontStyle.Bold)
		Buttonsave.Location = New Point(22, 78)
		Buttonsave.Size = New Size(70, 20)
		Buttonsave.Text = "Save"

        Buttoncancel.Font = New Font("Tahoma", 9, FontStyle.Bold)
		Buttoncancel.Location = New Point(154, 78)
		Buttoncancel.Size = New Size(70, 20)
        Buttoncancel.Text = "Cancel"

        ' Runs partway through the layout, after the save panel is built and before the remaining
        ' value fields are placed; Potrait calls it at the same point.
        Add_menu_items()

        lblvalues4.Location = New Point(2, 142)
        lblvalues4.Size = New Size(166, 20)
        lblvalues4.TextAlign = 1


		
        txtValues2.Location = New Point(176, 88)
        txtValues2.Size = New Size(120, 22)
        txtValues2.Text = ""

		
		txtValues4.Location = New Point(176, 140)
		txtValues4.Size = New Size(120, 22)
		txtValues4.Text = ""

        Label1.ForeColor = Color.Red
        Label1.Location = New Point(2, 38)
        Label1.Size = New Size(298, 20)
        Label1.TextAlign = 2

		' Positions set above are in Panelscroll1's coordinates; its 166-px height just covers the
		' last row (142 + 20 = 162).
		Panelscroll1.Controls.Add(lblvalues2)
		Panelscroll1.Controls.Add(lblvalues4)
		Panelscroll1.Controls.Add(lblvalues1)
		Panelscroll1.Controls.Add(txtValues4)
		Panelscroll1.Controls.Add(Label1)
		
		Panelscroll1.Controls.Add(lblvalues3)

		Panelscroll1.Controls.Add(txtValues3)
		Panelscroll1.Controls.Add(txtValues1)
		Panelscroll1.Controls.Add(txtValues2)
		Panelscroll1.Controls.Add(pnl_options)

        Panelscroll1.Location = New Point(0, -2)
		Panelscroll1.Size = New Size(304, 166)
        
        Options_panel_land()
		'-----------------------------------------------------------------------------------------------------------------------------
		Paneliput.Controls.Add(lblTitle)

        Paneliput.Location = New Point(0, -4)
        '-------------------------------------------Status bar Added-----------18/3/10
        If Me.Height = 214 And Me.Width = 400 Or Me.Height = 188 And Me.Width = 400 Then
            Paneliput.Size = New Size(400, 34)
        Else
            Paneliput.Size = New Size(320, 34)
        End If
        '---------------------------------------------------------------------------
        lblTitle.BackColor = Color.Gainsboro
        lblTitle.Font = New Font("Tahoma", 9.75, FontStyle.Regular)
        lblTitle.Location = New Point(0, 4)
        ' The title box accepts at most 30 characters.
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = 2
        '-------------------------------------------Status bar Added-----------18/3/10
        If Me.Height = 214 And Me.Width = 400 Or Me.Height = 188 And Me.Width = 400 Then
            lblTitle.Size = New Size(400, 30)
        Else
            lblTitle.Size = New Size(320, 30)
        End If
        '---------------------------------------------------------------------------
        lblTitle.Text = ""
        lblTitle.TextAlign = 2


        '-------------------------------------------Status bar Added-----------18/3/10
        If Me.Height = 214 And Me.Width = 400 Or Me.Height = 188 And Me.Width = 400 Then
            ' The 13-px scroll bar is placed against the right edge of the title strip: 400 − 13 =
            ' 387, or 320 − 13 = 307.
            VScrollBar1.Location = New Point(387, 29)
        Else
            VScrollBar1.Location = New Point(307, 29)
        End If
        '---------------------------------------------------------------------------
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New Size(13, 159)

        Panel4.BackColor = Color.White
        Panel4.Controls.Add(lstbox)
        Panel4.Size = New Size(320, 188)
        Panel4.Visible = False


        lstbox.Size = New Size(316, 156)

        lstbox.Visible = False
        ' A new PictureButton is created on every call and parented to Panel4; ImageList1 images 0
        ' and 1 are its normal and pressed faces, and images 2 and 3 serve butcnl the same way.
        unitok = New PictureButton
        With unitok
            unitok.Parent = Panel4
            .Bounds = New Rectangle(32, 160, 110, 24)
            unitok.ForeColor = System.Drawing.Color.Black
            unitok.BackgroundImage = ImageList1.Images(0)
            unitok.PressedImage = ImageList1.Images(1)
        End With

        butcnl = New PictureButton
        With butcnl
            butcnl.Parent = Panel4
            .Bounds = New Rectangle(166, 160, 110, 24)
            butcnl.ForeColor = System.Drawing.Color.Black
            butcnl.BackgroundImage = ImageList1.Images(2)
            butcnl.PressedImage = ImageList1.Images(3)
        End With
		'==============================================================

        landscape_Panelnokey()

        ' Controls added first sit in front in the z-order, so the keyboard panel lies above the
        ' others when shown, and Panel4, added last, lies behind them.
        Me.Controls.Add(Pnlkeybrdnew)
        ' Only this layout sets ClientSize, to 314 by 166; Potrait leaves the form size as it
        ' finds it.
        Me.ClientSize = New Size(314, 166)
        Me.Controls.Add(VScrollBar1)
        Me.Controls.Add(Paneliput)
        Me.Controls.Add(Panelscroll1)
        Me.Controls.Add(Panelsave)
        Me.Controls.Add(Panel4)
        Menu = MainMenu1
        MinimizeBox = False
    End Sub


    ''' <summary>
    ''' Tall counterpart of LandScape: labels narrow to 122 px, value boxes start at x 126 and are
    ''' 100 px wide, and rows are 34 px apart (68, 102, 136, 170).
    ''' </summary>
    Sub Potrait()
        Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)
        Pnlkeybrdnew.Controls.Add(txtCommon)
        Pnlkeybrdnew.Location = New Point(0, 34)
        Pnlkeybrdnew.Size = New Size(242, 208)
        Pnlkeybrdnew.Visible = False

        txtCommon.Location = New Point(0, 4)
        txtCommon.Multiline = True
        txtCommon.Size = New Size(240, 28)
        txtCommon.Text = ""

        lblvalues1.Location = New Point(2, 68)
        lblvalues1.Size = New Size(122, 20)

        lblvalues2.Location = New Point(2, 102)
        lblvalues2.Size = New Size(122, 20)

        txtValues1.Location = New Point(126, 66)
        txtValues1.Size = New Size(100, 22)
        txtValues1.Text = ""

        lblvalues3.Location = New Point(2, 136)
        lblvalues3.Size = New Size(122, 20)

        txtValues3.Location = New Point(126, 134)
        txtValues3.Size = New Size(100, 22)
        txtValues3.Text = ""

        Panelsave.BackColor = Color.White
        ' Unlike LandScape, Panel6 is added here as a 2-px black bar; the panel is 216 px wide,
        ' with Save at x 32 and Cancel at x 112.
        Panelsave.Controls.Add(Panel6)
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New Point(9, 80)
        Panelsave.Size = New Size(216, 122)
        Panelsave.Visible = False


        Panel6.BackColor = Color.Black
        Panel6.Location = New Point(258, 0)
        Panel6.Size = New Size(2, 112)

        Panel18.BackColor = Color.Black
        Panel18.Location = New Point(0, 2)
        Panel18.Size = New Size(1, 102)

        Label2.Font = New Font("Tahoma", 12, FontStyle.Regular)
        Label2.ForeColor = Color.Black
        Label2.Location = New Point(8, 6)
        Label2.Size = New Size(200, 22)
        Label2.Text = "File Name :"

        TextBox3.Location = New Point(8, 36)
        TextBox3.Size = New Size(200, 22)
        TextBox3.Text = ""

        Buttonsave.Font = New Font("Tahoma", 9, FontStyle.Bold)
        Buttonsave.Location = New Point(32, 78)
        Buttonsave.Size = New Size(70, 20)
        Buttonsave.Text = "Save"

        Buttoncancel.Font = New Font("Tahoma", 9, FontStyle.Bold)
        Buttoncancel.Location = New Point(112, 78)
        Buttoncancel.Size = New Size(70, 20)
        Buttoncancel.Text = "Cancel"

        Add_menu_items()
        lblvalues4.Location = New Point(2, 170)
        lblvalues4.Size = New Size(122, 20)

        

        txtValues2.Location = New Point(126, 100)
        txtValues2.Size = New Size(100, 22)
        txtValues2.Text = ""

        txtValues4.Location = New Point(126, 168)
        txtValues4.Size = New Size(100, 22)
        txtValues4.Text = ""

        Label1.ForeColor = Color.Red
        Label1.Location = New Point(2, 38)
        Label1.Size = New Size(224, 20)
        Label1.TextAlign = 2


        Panelscroll1.Controls.Add(lblvalues2)
        Panelscroll1.Controls.Add(lblvalues4)
        Panelscroll1.Controls.Add(lblvalues1)
        Panelscroll1.Controls.Add(txtValues4)
        Panelscroll1.Controls.Add(Label1)
        Panelscroll1.Controls.Add(lblvalues3)
        Panelscroll1.Controls.Add(txtValues3)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(txtValues2)
        Panelscroll1.Controls.Add(pnl_options)

        Panelscroll1.Location = New Point(0, -2)
        '-------------------------------------------Status bar Added-----------18/3/10
        If Me.Height = 374 And Me.Width = 240 Or Me.Height = 348 And Me.Width = 240 Then
            Panelscroll1.Size = New Size(228, 320)
        Else
            Panelscroll1.Size = New Size(228, 260)
        End If
       
        '---------------------------------------------------------------------------
        Options_panel_potrait()
        '-----------------------------------------------------------------------------------------------------------------------------
        Paneliput.Controls.Add(lblTitle)
        Paneliput.Location = New Point(0, -4)
        Paneliput.Size = New Size(240, 34)
        lblTitle.BackColor = Color.Gainsboro
        lblTitle.Font = New Font("Tahoma", 9.75, FontStyle.Regular)
        lblTitle.Location = New Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = 2

        lblTitle.Size = New Size(240, 30)

        lblTitle.Text = ""
        lblTitle.TextAlign = 2


        ' 227 = 240 − 13 keeps the scroll bar against the right edge; its height follows the same
        ' size test as Panelscroll1 (320 or 239).
        VScrollBar1.Location = New Point(227, 29)
        VScrollBar1.Maximum = 91
        '-------------------------------------------Status bar Added-----------18/3/10
        If Me.Height = 374 And Me.Width = 240 Or Me.Height = 348 And Me.Width = 240 Then
            VScrollBar1.Size = New Size(13, 320)
        Else
            VScrollBar1.Size = New Size(13, 239)
        End If
        '-------------------------------------------------------------------------------
        Panel4.BackColor = Color.White
        Panel4.Controls.Add(lstbox)
        Panel4.Size = New Size(248, 268)
        Panel4.Visible = False

        ' The list spans y 4 to 230, leaving room below for the two buttons at y 238 inside the
        ' 268-px panel.
        lstbox.Location = New Point(0, 4)
        lstbox.Size = New Size(240, 226)
        lstbox.Visible = False

        unitok = New PictureButton
        With unitok
            unitok.Parent = Panel4
            .Bounds = New Rectangle(6, 238, 110, 24)
            unitok.ForeColor = System.Drawing.Color.Black
            unitok.BackgroundImage = ImageList1.Images(0)
            unitok.PressedImage = ImageList1.Images(1)
        End With

        butcnl = New PictureButton
        With butcnl
            butcnl.Parent = Panel4
            .Bounds = New Rectangle(124, 238, 110, 24)
            butcnl.ForeColor = System.Drawing.Color.Black
            butcnl.BackgroundImage = ImageList1.Images(2)
            butcnl.PressedImage = ImageList1.Images(3)
        End With
        '==============================================================

        Potrait_Panelnokey()


        ' Same add order as LandScape, so both layouts stack the panels identically.
        Me.Controls.Add(Pnlkeybrdnew)
        Me.Controls.Add(VScrollBar1)
        Me.Controls.Add(Paneliput)
        Me.Controls.Add(Panelscroll1)
        Me.Controls.Add(Panelsave)
        Me.Controls.Add(Panel4)
        ' The menu is attached only after Add_menu_items has run earlier in this method.
        Menu = MainMenu1
        MinimizeBox = False
    End Sub
End Class

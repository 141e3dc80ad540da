' Lays out the form's controls for two screen shapes: Loadcontrols_Square for a 240-pixel-wide
' square layout, and LandScape_resize for a wider landscape one. Each method positions and sizes
' the same controls, reparents them into their container panels, and calls its own helpers for the
' options and keyboard panels. It then adds the containers to the form and sets ClientSize and
' Menu. LandScape_resize only sets Bounds on unitok and butcnl and only resizes Panel4 and lstbox,
' so Loadcontrols_Square must run first to create and populate them. Whichever method runs last
' decides the layout.
Partial Public Class frm444AUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the square layout and creates the two PictureButtons, so it must run before
    ''' LandScape_resize touches them. It also empties title, input and value boxes, so calling it
    ''' again discards whatever the user typed.
    ''' </summary>
    Public Sub Loadcontrols_Square()

        Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)

        ' A control has only one parent, so this Add takes txtCommon out of any container it was
        ' in before.
        Pnlkeybrdnew.Controls.Add(txtCommon)
        'Panelkeyboard
        With Pnlkeybrdnew
            ' Sits just below the 34-pixel title strip and starts hidden. 226 wide leaves room for
            ' the 224-wide txtCommon at x 0.
            .Location = New System.Drawing.Point(0, 34)
            .Size = New System.Drawing.Size(226, 128)
            .Visible = False

        End With


        With txtCommon
            .Location = New System.Drawing.Point(0, 1)
            .Multiline = True
            .Size = New System.Drawing.Size(224, 28)
            .Text = ""
        End With

        ' Value rows step by 26 pixels (y 62, 88, 114, 140). Each text box sits 2 pixels higher
        ' than its 20-high label so the 22-high box lines up with it, e.g. label 1 at y 62 and
        ' txtValues1 at y 60.
        With lblvalues1
            .Location = New System.Drawing.Point(0, 62)
            .Size = New System.Drawing.Size(122, 20)
        End With

        With lblvalues2
            .Location = New System.Drawing.Point(0, 88)
            .Size = New System.Drawing.Size(122, 20)
        End With


        ' Text boxes start where the 122-wide labels end, at x 122. Being 100 wide, they end at x
        ' 222, inside the 224-wide Panelscroll1.
        With txtValues1
            .Location = New System.Drawing.Point(122, 60)
            .Size = New System.Drawing.Size(100, 22)
            .Text = ""

        End With

        With lblvalues3
            .Location = New System.Drawing.Point(0, 114)
            .Size = New System.Drawing.Size(122, 20)
        End With
        'txtbox3
        With txtValues3
            .Location = New System.Drawing.Point(122, 112)
            .Size = New System.Drawing.Size(100, 22)
            .Text = ""

        End With
        ' Called in the middle of layout, before lblvalues4 and txtValues2 are placed; only the
        ' square path calls it.
        Add_menu_items()

        With lblvalues4
            .Location = New System.Drawing.Point(0, 140)
            .Size = New System.Drawing.Size(122, 20)
        End With
        With txtValues2
            .Location = New System.Drawing.Point(122, 86)
            .Size = New System.Drawing.Size(100, 22)
            .Text = ""

        End With

        With txtValues4
            .Location = New System.Drawing.Point(122, 138)
            .Size = New System.Drawing.Size(100, 22)
            .Text = ""

        End With
        'Label1
        Label1.ForeColor = Color.Red
        ' The red status line runs across almost the full width at y 36, above the first value row
        ' at y 62.
        With Label1
            .Location = New System.Drawing.Point(2, 36)
            .Size = New System.Drawing.Size(220, 20)
            .TextAlign = ContentAlignment.TopCenter
        End With
        'Panelscroll1
        Panelscroll1.Controls.Add(lblvalues2)
        ' Moves every value label, text box, Label1 and pnl_options into Panelscroll1, so their
        ' Locations above are relative to that panel rather than the form.
        Panelscroll1.Controls.Add(lblvalues4)
        Panelscroll1.Controls.Add(lblvalues1)
        Panelscroll1.Controls.Add(txtValues4)
        Panelscroll1.Controls.Add(Label1)

        Panelscroll1.Controls.Add(lblvalues3)
        Panelscroll1.Controls.Add(txtValues3)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(txtValues2)
        Panelscroll1.Controls.Add(pnl_options)

        Panelscroll1.Location = New System.Drawing.Point(0, -2)
        Panelscroll1.Size = New System.Drawing.Size(224, 164)

        ' The options panel layout is delegated to a square-specific helper; the landscape path
        ' calls Options_panel_land instead.
        Options_panel_square()

        ' ********************************************************************************Paneliput (for Title)
        Paneliput.Controls.Add(lblTitle)
        ' Starts at y -4, so the 34-high title strip reaches y 30, just above where the scroll bar
        ' begins at y 29.
        Paneliput.Location = New System.Drawing.Point(0, -4)
        Paneliput.Size = New System.Drawing.Size(240, 34)
        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular)
        lblTitle.Location = New System.Drawing.Point(0, 4)
        ' lblTitle is a TextBox despite its name. Entry is capped at 30 characters, and a vertical
        ' scroll bar shows when the text wraps.
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        lblTitle.Size = New System.Drawing.Size(240, 30)
        lblTitle.Text = ""
        lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '**************************************************************************Vscroll panel
        VScrollBar1.Location = New System.Drawing.Point(227, 29)
        ' The same Maximum is used in both layouts. x 227 plus the 13-pixel width puts the bar's
        ' right edge at 240, matching the title width.
        VScrollBar1.Maximum = 91
        VScrollBar1.Size = New System.Drawing.Size(13, 159)
        '************************************************Panelsave appears on pressing "save button"
        Panelsave.BackColor = System.Drawing.Color.White
        ' The save dialog panel holds a 1-pixel black edge (Panel18), a prompt, the file name box
        ' and two buttons, and starts hidden.
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New System.Drawing.Point(11, 58)
        Panelsave.Size = New System.Drawing.Size(202, 86)
        Panelsave.Visible = False

        '
        'Panel18
        Panel18.BackColor = System.Drawing.Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)

        ' The 102-pixel line is taller than this 86-high panel, so only the top 86 pixels show
        ' here; the landscape panel is 110 high and shows all of it.
        Panel18.Size = New System.Drawing.Size(1, 102)
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(8, 6)
        Label2.Size = New System.Drawing.Size(186, 22)
        Label2.Text = "File Name :"
        '
        'TextBox3
        '
        TextBox3.Location = New System.Drawing.Point(6, 32)
        TextBox3.Size = New System.Drawing.Size(188, 22)
        TextBox3.Text = ""

        '
        'buttonsave
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(24, 60)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"

        '
        'buttoncancel
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(104, 60)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        '**********************************************************Panel4 (for options listbox)

        '
        Panel4.BackColor = System.Drawing.Color.White
        ' Panel4 hosts the options list plus the OK and cancel buttons. lstbox takes the top 156
        ' pixels and the buttons go at y 160 with height 24, ending at 184 within the 188-high
        ' panel.
        Panel4.Controls.Add(lstbox)
        Panel4.Size = New System.Drawing.Size(240, 188)
        Panel4.Visible = False
        '
        lstbox.Size = New System.Drawing.Size(240, 156)
        lstbox.Visible = False

        ' A new PictureButton is created on every call, so unitok and butcnl exist only once this
        ' method has run.
        unitok = New PictureButton()
        unitok.Parent = Panel4
        unitok.Bounds = New Rectangle(8, 160, 110, 24)
        unitok.ForeColor = Color.Black
        ' Image list entries 0 and 1 give the OK button's normal and pressed pictures; entries 2
        ' and 3 do the same for the cancel button.
        unitok.BackgroundImage = ImageList1.Images.Item(0)
        unitok.PressedImage = ImageList1.Images.Item(1)

        butcnl = New PictureButton()
        butcnl.Parent = Panel4
        butcnl.Bounds = New Rectangle(120, 160, 110, 24)
        butcnl.ForeColor = Color.Black
        butcnl.BackgroundImage = ImageList1.Images.Item(2)
        butcnl.PressedImage = ImageList1.Images.Item(3)

        ' The keyboard panel's contents come from this helper before the panel is attached to the
        ' form.
        sqare_Panelnokey()
        Me.Controls.Add(Pnlkeybrdnew)
        '
        ' ********************************************                 FORM 

        Me.ClientSize = New System.Drawing.Size(234, 192)
        ' ClientSize is set first, then the containers are attached and MainMenu1 becomes the
        ' form's menu.
        Me.Controls.Add(VScrollBar1)
        Me.Controls.Add(Paneliput)
        Me.Controls.Add(Panelscroll1)
        Me.Controls.Add(Panelsave)
        Me.Controls.Add(Panel4)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False


    End Sub
    ''' <summary>
    ''' Rebuilds the layout for a wider screen, using a 320- or 400-pixel title width taken from the
    ''' form's current outer size. Unlike the square path, it leaves the value boxes' text alone, so
    ''' typed values survive a switch to landscape.
    ''' </summary>
    Public Sub LandScape_resize()
        Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)
        Pnlkeybrdnew.Controls.Add(txtCommon)
        'Panelkeyboard
        With Pnlkeybrdnew
            .Location = New System.Drawing.Point(0, 34)
            ' 80 pixels wider than the square layout (306 versus 226), with txtCommon widened to
            ' match at 304.
            .Size = New System.Drawing.Size(306, 127)
            .Visible = False

        End With
        'txtCommon

        With txtCommon
            .Location = New System.Drawing.Point(0, 1)
            .Multiline = True
            .Size = New System.Drawing.Size(304, 28)
            .Text = ""
        End With
        '

        'lblvalues1
        '
        With lblvalues1
            ' Labels are set TopLeft here but the square path never sets TextAlign, so after
            ' switching back they stay TopLeft.
            .Location = New System.Drawing.Point(2, 64)
            .Size = New System.Drawing.Size(166, 20)
            .TextAlign = ContentAlignment.TopLeft
        End With
        '''''''''''''''
        'lblvalues2

        With lblvalues2
            .Location = New System.Drawing.Point(2, 90)
            .Size = New System.Drawing.Size(166, 20)
            .TextAlign = ContentAlignment.TopLeft
        End With
        '''''''''''''''''''''
        'txtbox1
        With txtValues1
            ' Labels now span x 2 to 168, and the 120-wide boxes at x 176 end at 296, inside the
            ' 304-wide Panelscroll1. The rows keep the square layout's 26-pixel step, shifted down
            ' by 2.
            .Location = New System.Drawing.Point(176, 62)
            .Size = New System.Drawing.Size(120, 22)
        End With
        '''''''''''
        'lblvalues3
        '
        With lblvalues3
            .Location = New System.Drawing.Point(2, 116)
            .Size = New System.Drawing.Size(166, 20)
            .TextAlign = ContentAlignment.TopLeft
        End With
        'txtbox3
        With txtValues3
            .Location = New System.Drawing.Point(176, 114)
            .Size = New System.Drawing.Size(120, 22)
        End With
        '
        'Lblvalues4
        '
        With lblvalues4
            .Location = New System.Drawing.Point(2, 142)
            .Size = New System.Drawing.Size(166, 20)
            .TextAlign = ContentAlignment.TopLeft
        End With


        '
        'txtbox2
        '
        With txtValues2
            .Location = New System.Drawing.Point(176, 88)
            .Size = New System.Drawing.Size(120, 22)
        End With

        'txtbox4
        With txtValues4
            .Location = New System.Drawing.Point(176, 140)
            .Size = New System.Drawing.Size(120, 22)
        End With
        'Label1
        '
        Label1.ForeColor = Color.Red
        With Label1
            .Location = New System.Drawing.Point(2, 38)
            .Size = New System.Drawing.Size(298, 20)
            .TextAlign = ContentAlignment.TopCenter
        End With
        'Panelscroll1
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

        Panelscroll1.Location = New System.Drawing.Point(0, -2)
        Panelscroll1.Size = New System.Drawing.Size(304, 166)
        ' Lays out the options panel with the landscape helper instead of Options_panel_square.
        Options_panel_land()
        '''''Paneliput
        Paneliput.Controls.Add(lblTitle)
        Paneliput.Location = New System.Drawing.Point(0, -4)
        ' VB's And binds tighter than Or, so this is true for a 400-wide form whose height is 214
        ' or 188. The test reads Me.Height and Me.Width before ClientSize is changed at the end of
        ' the method.
        If (Me.Height = 214 And Me.Width = 400 Or Me.Height = 188 And Me.Width = 400) Then
            Paneliput.Size = New System.Drawing.Size(400, 34)
        Else
            Paneliput.Size = New System.Drawing.Size(320, 34)
        End If
        lblTitle.BackColor = System.Drawing.Color.Gainsboro
        lblTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular)
        lblTitle.Location = New System.Drawing.Point(0, 4)
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        If (Me.Height = 214 And Me.Width = 400 Or Me.Height = 188 And Me.Width = 400) Then
            lblTitle.Size = New System.Drawing.Size(400, 30)
        Else
            lblTitle.Size = New System.Drawing.Size(320, 30)
        End If
        lblTitle.Text = ""
        lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'VScrollBar1
        '
        If (Me.Height = 214 And Me.Width = 400 Or Me.Height = 188 And Me.Width = 400) Then
            ' The bar is placed 13 pixels in from the title's right edge: 400 - 13 = 387 for the
            ' wide form and 320 - 13 = 307 otherwise.
            VScrollBar1.Location = New System.Drawing.Point(387, 29)
        Else
            VScrollBar1.Location = New System.Drawing.Point(307, 29)
        End If
        VScrollBar1.Maximum = 91

        VScrollBar1.Size = New System.Drawing.Size(13, 159)
        '
        'Panelsave
        Panelsave.BackColor = System.Drawing.Color.White
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        ' The save panel grows to 260 by 110. The buttons at x 22 and 154, each 70 wide, end at 92
        ' and 224.
        Panelsave.Location = New System.Drawing.Point(24, 36)
        Panelsave.Size = New System.Drawing.Size(260, 110)
        Panelsave.Visible = False


        'Panel18
        Panel18.BackColor = System.Drawing.Color.Black
        Panel18.Location = New System.Drawing.Point(0, 2)

        Panel18.Size = New System.Drawing.Size(1, 102)
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(6, 6)
        '
        Label2.Size = New System.Drawing.Size(250, 22)
        Label2.Text = "File Name :"
        '
        'TextBox3
        '
        TextBox3.Location = New System.Drawing.Point(4, 36)
        TextBox3.Size = New System.Drawing.Size(252, 22)
        TextBox3.Text = ""

        '
        'buttonsave
        '
        Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttonsave.Location = New System.Drawing.Point(22, 78)
        Buttonsave.Size = New System.Drawing.Size(70, 20)
        Buttonsave.Text = "Save"

        '
        'buttoncancel
        '
        Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Buttoncancel.Text = "Cancel"

        'Options panel
        'Panel4
        '
        Panel4.Size = New System.Drawing.Size(320, 188)
        '
        'lstbox
        '
        lstbox.Size = New System.Drawing.Size(316, 156)
        '
        'unitok

        unitok.Bounds = New Rectangle(32, 160, 110, 24)

        'butcnl

        butcnl.Bounds = New Rectangle(166, 160, 110, 24)

        ' The option buttons were repositioned just above only by Bounds. At 110 wide they span
        ' 32–142 and 166–276 inside the 320-wide Panel4. The keyboard panel is then laid out by
        ' the landscape helper before it is attached.
        landscaperesize_Panelnokey()
        Me.Controls.Add(Pnlkeybrdnew)
        '***Form
        '
        Me.ClientSize = New System.Drawing.Size(314, 166)
        ' The client area is set to 314 by 166, shorter than the square layout's 192. Containers
        ' are reattached in the same order as the square path.
        Me.Controls.Add(VScrollBar1)
        Me.Controls.Add(Paneliput)
        Me.Controls.Add(Panelscroll1)
        Me.Controls.Add(Panelsave)
        Me.Controls.Add(Panel4)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False


    End Sub

End Class

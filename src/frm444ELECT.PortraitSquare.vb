' Positions the form's controls for two screen shapes: Potrait for 240-wide tall screens and
' Loadcontrols_Square for a short, near-square screen set by the method itself. Both methods work
' on the same shared control fields. They place a keyboard panel holding txtCommon, four label and
' textbox rows plus Label1 inside Panelscroll1, a hidden file-name save dialog (Panelsave), and a
' hidden list panel (Panel4) with two picture buttons. Each also calls layout helpers along the
' way. Each ends by adding the top-level containers to the form in a fixed order and attaching
' MainMenu1.
Partial Public Class frm444ELECT
    Inherits System.Windows.Forms.Form

    Public Sub Potrait()
        ' The keyboard panel starts at y=34, just below Paneliput, which runs from y=-4 to y=30 on
        ' the form. It is hidden here, so it stays invisible until other code shows it.
        Me.Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)
        ' txtCommon is parented to the keyboard panel, so it is shown and hidden together with it.
        Me.Pnlkeybrdnew.Controls.Add(Me.txtCommon)
        Me.Pnlkeybrdnew.Location = New System.Drawing.Point(0, 34)
        Me.Pnlkeybrdnew.Size = New System.Drawing.Size(242, 208)
        Me.Pnlkeybrdnew.Visible = False

        Me.txtCommon.Location = New System.Drawing.Point(0, 4)
        Me.txtCommon.Multiline = True
        Me.txtCommon.Size = New System.Drawing.Size(240, 28)
        Me.txtCommon.Text = ""


        ' The rows are 34 px apart: labels at y=68, 102, 136 and 170. Each textbox sits 2 px
        ' higher than its label (66, 100, 134, 168) because it is 22 px tall against the label's
        ' 20.
        With lblvalues1
            .Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
            .Location = New System.Drawing.Point(2, 68)
            .Size = New System.Drawing.Size(122, 20)
        End With


        With lblvalues2
            .Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
            .Location = New System.Drawing.Point(2, 102)
            .Size = New System.Drawing.Size(122, 20)
        End With
        With txtValues1
            .Location = New System.Drawing.Point(126, 66)
            .Size = New System.Drawing.Size(100, 22)
            .Text = ""
        End With
        With lblvalues3
            .Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
            .Location = New System.Drawing.Point(2, 136)
            .Size = New System.Drawing.Size(122, 20)
        End With
        With txtValues3
            .Location = New System.Drawing.Point(126, 134)
            .Size = New System.Drawing.Size(100, 22)
            .Text = ""
        End With
        ' The save dialog is a white panel built from a label, a filename textbox and Save/Cancel
        ' buttons. It starts hidden and is laid out inside the 240-wide screen, spanning x=9 to
        ' x=225.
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
        ' Panel6 and Panel18 are black strips used as rules. A 1 or 2 px width with a tall height
        ' makes each one a vertical line.
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(258, 0)
        Me.Panel6.Size = New System.Drawing.Size(2, 112)
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(200, 22)
        Me.Label2.Text = "File Name :"
        Me.TextBox3.Location = New System.Drawing.Point(8, 36)
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.TextBox3.Text = ""
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)

        ' Save spans x=32 to 102 and Cancel spans x=112 to 182, which leaves a 10 px gap between
        ' them inside the 216-wide panel.
        With Buttonsave
            .Location = New System.Drawing.Point(32, 78)
            .Size = New System.Drawing.Size(70, 20)
            .Text = "Save"
        End With
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        With Buttoncancel
            .Location = New System.Drawing.Point(112, 78)
            .Size = New System.Drawing.Size(70, 20)
            .Text = "Cancel"
        End With

        ' Add_menu_items is called partway through the layout, before the remaining rows are
        ' placed. Its effect isn't shown in this class.
        Add_menu_items()


        With lblvalues4
            .Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
            .Location = New System.Drawing.Point(2, 170)
            .Size = New System.Drawing.Size(122, 20)
        End With


        With txtValues2
            .Location = New System.Drawing.Point(126, 100)
            .Size = New System.Drawing.Size(100, 22)
            .Text = ""
        End With
        With txtValues4
            .Location = New System.Drawing.Point(126, 168)
            .Size = New System.Drawing.Size(100, 22)
            .Text = ""
        End With
        Me.Label1.ForeColor = System.Drawing.Color.Red
        With Label1
            .Location = New System.Drawing.Point(2, 38)
            .Size = New System.Drawing.Size(224, 20)
            .TextAlign = ContentAlignment.TopCenter
        End With

        ' Label1 and all four rows are parented to Panelscroll1, so their coordinates above are
        ' relative to that panel rather than the form. Panelscroll1 sits at y=-2, so Label1 at
        ' y=38 appears at form y=36, just under the title.
        Me.Panelscroll1.Controls.Add(Me.lblvalues2)
        Me.Panelscroll1.Controls.Add(Me.lblvalues4)
        Me.Panelscroll1.Controls.Add(Me.lblvalues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues4)
        Me.Panelscroll1.Controls.Add(Me.Label1)
        Me.Panelscroll1.Controls.Add(Me.lblvalues3)
        Me.Panelscroll1.Controls.Add(Me.txtValues3)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.pnl_options)

        Me.Panelscroll1.Location = New System.Drawing.Point(0, -2)

        ' VB's And binds tighter than Or, so this reads as (374 tall and 240 wide) or (348 tall
        ' and 240 wide). For a 240x348 form the panel becomes 228x320. Any other size, for example
        ' 240x320, gets 228x260.
        If Me.Height = 374 And Me.Width = 240 Or Me.Height = 348 And Me.Width = 240 Then
            Me.Panelscroll1.Size = New System.Drawing.Size(228, 320)
        Else
            Me.Panelscroll1.Size = New System.Drawing.Size(228, 260)
        End If
        ' Options_panel_potrait runs after pnl_options has been added to Panelscroll1.
        Options_panel_potrait()
        ' lblTitle is a multiline textbox used as the title. MaxLength 30 caps what can be typed
        ' into it at 30 characters.
        Me.Paneliput.Controls.Add(Me.lblTitle)
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' The scroll bar is 13 px wide at x=227, so it ends exactly at the 240 px edge. Its height
        ' follows the same two-size test used for Panelscroll1 above.
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        If Me.Height = 374 And Me.Width = 240 Or Me.Height = 348 And Me.Width = 240 Then
            Me.VScrollBar1.Size = New System.Drawing.Size(13, 320)
        Else
            Me.VScrollBar1.Size = New System.Drawing.Size(13, 239)
        End If

        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.lstbox)
        ' The list panel is hidden along with its list box. The list occupies y=4 to 230, leaving
        ' room below for the two picture buttons at y=238.
        Me.Panel4.Size = New System.Drawing.Size(248, 268)
        Me.Panel4.Visible = False
        Me.lstbox.Location = New System.Drawing.Point(0, 4)
        Me.lstbox.Size = New System.Drawing.Size(240, 226)
        Me.lstbox.Visible = False
        ' New PictureButton instances are assigned to unitok and butcnl on every call. Setting
        ' Parent attaches each one to Panel4.
        unitok = New PictureButton
        unitok.Parent = Panel4
        unitok.Bounds = New Rectangle(6, 238, 110, 24)
        unitok.ForeColor = Color.Black

        ' These four image indices (0 to 3) require ImageList1 to hold at least four images. With
        ' fewer, the Item lookup throws.
        unitok.BackgroundImage = ImageList1.Images.Item(0)
        unitok.PressedImage = ImageList1.Images.Item(1)
        butcnl = New PictureButton
        butcnl.Parent = Panel4
        butcnl.Bounds = New Rectangle(124, 238, 110, 24)
        butcnl.ForeColor = Color.Black

        butcnl.BackgroundImage = ImageList1.Images.Item(2)
        butcnl.PressedImage = ImageList1.Images.Item(3)

        Potrait_Panelnokey()

        ' In Windows Forms, a control added earlier sits above later ones in the z-order. The
        ' keyboard panel and scroll bar therefore stack over the title, scrolling and save panels,
        ' and Panel4 ends up lowest.
        Me.Controls.Add(Pnlkeybrdnew)

        Me.Controls.Add(VScrollBar1)

        Me.Controls.Add(Paneliput)
        Me.Controls.Add(Panelscroll1)
        Me.Controls.Add(Panelsave)
        Me.Controls.Add(Panel4)


        ' The menu is attached only after every control is in place. The form's minimize box is
        ' also turned off.
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
    End Sub
    ''' <summary>
    ''' This method is the short-screen counterpart of Potrait. It places the same controls with
    ''' tighter spacing and sets the client area itself to 234x192 rather than reading the form's
    ''' current size.
    ''' </summary>
    Sub Loadcontrols_Square()
        Me.Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)
        Me.Pnlkeybrdnew.Controls.Add(Me.txtCommon)
        Me.Pnlkeybrdnew.Location = New System.Drawing.Point(0, 34)
        ' The keyboard panel is 128 px tall here instead of 208, so it fits within the 192 px
        ' client area.
        Me.Pnlkeybrdnew.Size = New System.Drawing.Size(226, 128)
        Me.Pnlkeybrdnew.Visible = False

        Me.txtCommon.Location = New System.Drawing.Point(0, 1)
        Me.txtCommon.Multiline = True
        Me.txtCommon.Size = New System.Drawing.Size(224, 28)
        Me.txtCommon.Text = ""

        ' Rows here are 26 px apart, at label y=62, 88, 114 and 140. Each textbox is again 2 px
        ' higher than its label, at 60, 86, 112 and 138.
        With lblvalues1
            .Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
            .Location = New System.Drawing.Point(0, 62)
            .Size = New System.Drawing.Size(122, 20)
        End With


        With lblvalues2
            .Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
            .Location = New System.Drawing.Point(0, 88)
            .Size = New System.Drawing.Size(122, 20)
        End With
        With txtValues1
            .Location = New System.Drawing.Point(122, 60)
            .Size = New System.Drawing.Size(100, 22)
            .Text = ""
        End With
        With lblvalues3
            .Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
            .Location = New System.Drawing.Point(0, 114)
            .Size = New System.Drawing.Size(122, 20)
        End With
        With txtValues3
            .Location = New System.Drawing.Point(122, 112)
            .Size = New System.Drawing.Size(100, 22)
            .Text = ""
        End With

        Add_menu_items()

        With lblvalues4
            .Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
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
        Me.Label1.ForeColor = System.Drawing.Color.Red
        With Label1
            .Location = New System.Drawing.Point(2, 36)
            .Size = New System.Drawing.Size(220, 20)
            .TextAlign = ContentAlignment.TopCenter
        End With
        Me.Panelscroll1.Controls.Add(Me.lblvalues2)

        Me.Panelscroll1.Controls.Add(Me.lblvalues4)

        Me.Panelscroll1.Controls.Add(Me.lblvalues1)
        Me.Panelscroll1.Controls.Add(Me.txtValues4)
        Me.Panelscroll1.Controls.Add(Me.Label1)
        Me.Panelscroll1.Controls.Add(Me.lblvalues3)
        Me.Panelscroll1.Controls.Add(Me.txtValues3)
        Me.Panelscroll1.Controls.Add(Me.txtValues1)

        Me.Panelscroll1.Controls.Add(Me.txtValues2)
        Me.Panelscroll1.Controls.Add(Me.pnl_options)
        Me.Panelscroll1.Location = New System.Drawing.Point(0, -2)
        ' The panel gets a single fixed size of 224x164, with no screen-size branch as in Potrait.
        Me.Panelscroll1.Size = New System.Drawing.Size(224, 164)

        Options_panel_square()
        Me.Paneliput.Controls.Add(Me.lblTitle)
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        Me.Paneliput.Size = New System.Drawing.Size(240, 34)
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = ""
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        ' A height of 159 places the scroll bar from y=29 to 188, inside the 192 px client height
        ' set below.
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 159)

        ' Only Panel18 is added as a rule in this layout. The narrower dialog spans x=11 to 213.
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)

        Me.Panelsave.Location = New System.Drawing.Point(11, 58)
        Me.Panelsave.Size = New System.Drawing.Size(202, 86)

        Me.Panelsave.Visible = False
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(186, 22)
        Me.Label2.Text = "File Name :"
        Me.TextBox3.Location = New System.Drawing.Point(6, 32)
        Me.TextBox3.Size = New System.Drawing.Size(188, 22)
        Me.TextBox3.Text = ""
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        ' Save spans x=24 to 94 and Cancel x=104 to 174, both on the row at y=60 within the 86 px
        ' panel.
        Me.Buttonsave.Location = New System.Drawing.Point(24, 60)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(104, 60)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"


        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.lstbox)
        Me.Panel4.Size = New System.Drawing.Size(240, 188)
        Me.Panel4.Visible = False

        ' The list box location is not set here, so it keeps whatever location it already has. It
        ' is 156 tall, and the buttons start at y=160 inside the 188 px Panel4.
        Me.lstbox.Size = New System.Drawing.Size(240, 156)
        Me.lstbox.Visible = False


        unitok = New PictureButton
        unitok.Parent = Panel4
        unitok.Bounds = New Rectangle(8, 160, 110, 24)
        unitok.ForeColor = Color.Black

        unitok.BackgroundImage = ImageList1.Images.Item(0)
        unitok.PressedImage = ImageList1.Images.Item(1)
        butcnl = New PictureButton
        butcnl.Parent = Panel4
        butcnl.Bounds = New Rectangle(120, 160, 110, 24)
        butcnl.ForeColor = Color.Black


        butcnl.BackgroundImage = ImageList1.Images.Item(2)
        butcnl.PressedImage = ImageList1.Images.Item(3)

        ' sqare_Panelnokey is called in the same position as Potrait_Panelnokey in Potrait: after
        ' the buttons are built and before the top-level adds.
        sqare_Panelnokey()

        Me.Controls.Add(Pnlkeybrdnew)
        ' The client area is set between the adds. The containers added after it keep their own
        ' bounds, because none of them is docked or anchored here.
        Me.ClientSize = New System.Drawing.Size(234, 192)

        Me.Controls.Add(VScrollBar1)
        Me.Controls.Add(Paneliput)
        Me.Controls.Add(Panelscroll1)
        Me.Controls.Add(Panelsave)
        Me.Controls.Add(Panel4)


        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False


    End Sub
End Class

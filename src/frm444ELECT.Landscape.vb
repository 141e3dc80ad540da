' Builds the landscape layout of a data-entry form at run time. Label and text-box rows go into a
' scrolling panel. A file-name save panel, a list panel with two image buttons and an on-screen
' keypad panel are created hidden, and everything is then added to the form. Loadcontrols picks
' this layout or the portrait one from the primary screen's shape. LandScape calls Add_menu_items,
' Options_panel_land and landscape_Panelnokey partway through, and reads the form's Width and
' Height on entry to choose 400- or 320-pixel widths for the title strip.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.IO

Partial Public Class frm444ELECT
    Inherits System.Windows.Forms.Form

#Region "declarations"

    ''' <summary>
    ''' Places a calculator-style keypad in Pnlkeybrdnew on a grid of 45x23 cells that step 44
    ''' across and 24 down, so neighbouring buttons overlap by one pixel. Rows from the top are
    ''' 7-8-9, 4-5-6, 1-2-3, then 0, but_ad and but_dec. Two further columns at x=132 and x=176 hold
    ''' the function keys. Each button takes an image from ImListsq as its normal picture and the
    ''' next index as its pressed picture, for example but_0 uses 2 and 3.
    ''' </summary>
    Sub sqare_Panelnokey()
        but_dec = New PictureButton() : but_dec.Parent = Pnlkeybrdnew : but_dec.Bounds = New Rectangle(88, 104, 45, 23) : but_dec.ForeColor = Color.Black : but_dec.BackgroundImage = ImListsq.Images(0) : but_dec.PressedImage = ImListsq.Images(1)
        but_ad = New PictureButton() : but_ad.Parent = Pnlkeybrdnew : but_ad.Bounds = New Rectangle(44, 104, 45, 23) : but_ad.ForeColor = Color.Black : but_ad.BackgroundImage = ImListsq.Images(22) : but_ad.PressedImage = ImListsq.Images(23)
        but_0 = New PictureButton() : but_0.Parent = Pnlkeybrdnew : but_0.Bounds = New Rectangle(0, 104, 45, 23) : but_0.ForeColor = Color.Black : but_0.BackgroundImage = ImListsq.Images(2) : but_0.PressedImage = ImListsq.Images(3)
        but_1 = New PictureButton() : but_1.Parent = Pnlkeybrdnew : but_1.Bounds = New Rectangle(0, 80, 45, 23) : but_1.ForeColor = Color.Black : but_1.BackgroundImage = ImListsq.Images(4) : but_1.PressedImage = ImListsq.Images(5)
        but_2 = New PictureButton() : but_2.Parent = Pnlkeybrdnew : but_2.Bounds = New Rectangle(44, 80, 45, 23) : but_2.ForeColor = Color.Black : but_2.BackgroundImage = ImListsq.Images(6) : but_2.PressedImage = ImListsq.Images(7)
        but_3 = New PictureButton() : but_3.Parent = Pnlkeybrdnew : but_3.Bounds = New Rectangle(88, 80, 45, 23) : but_3.ForeColor = Color.Black : but_3.BackgroundImage = ImListsq.Images(8) : but_3.PressedImage = ImListsq.Images(9)
        but_4 = New PictureButton() : but_4.Parent = Pnlkeybrdnew : but_4.Bounds = New Rectangle(0, 56, 45, 23) : but_4.ForeColor = Color.Black : but_4.BackgroundImage = ImListsq.Images(10) : but_4.PressedImage = ImListsq.Images(11)
        but_5 = New PictureButton() : but_5.Parent = Pnlkeybrdnew : but_5.Bounds = New Rectangle(44, 56, 45, 23) : but_5.ForeColor = Color.Black : but_5.BackgroundImage = ImListsq.Images(12) : but_5.PressedImage = ImListsq.Images(13)
        but_6 = New PictureButton() : but_6.Parent = Pnlkeybrdnew : but_6.Bounds = New Rectangle(88, 56, 45, 23) : but_6.ForeColor = Color.Black : but_6.BackgroundImage = ImListsq.Images(14) : but_6.PressedImage = ImListsq.Images(15)
        but_7 = New PictureButton() : but_7.Parent = Pnlkeybrdnew : but_7.Bounds = New Rectangle(0, 32, 45, 23) : but_7.ForeColor = Color.Black : but_7.BackgroundImage = ImListsq.Images(16) : but_7.PressedImage = ImListsq.Images(17)
        but_8 = New PictureButton() : but_8.Parent = Pnlkeybrdnew : but_8.Bounds = New Rectangle(44, 32, 45, 23) : but_8.ForeColor = Color.Black : but_8.BackgroundImage = ImListsq.Images(18) : but_8.PressedImage = ImListsq.Images(19)
        but_9 = New PictureButton() : but_9.Parent = Pnlkeybrdnew : but_9.Bounds = New Rectangle(88, 32, 45, 23) : but_9.ForeColor = Color.Black : but_9.BackgroundImage = ImListsq.Images(20) : but_9.PressedImage = ImListsq.Images(21)
        but_pi = New PictureButton() : but_pi.Parent = Pnlkeybrdnew : but_pi.Bounds = New Rectangle(132, 32, 45, 23) : but_pi.ForeColor = Color.Black : but_pi.BackgroundImage = ImListsq.Images(24) : but_pi.PressedImage = ImListsq.Images(25)
        but_e = New PictureButton() : but_e.Parent = Pnlkeybrdnew : but_e.Bounds = New Rectangle(176, 32, 45, 23) : but_e.ForeColor = Color.Black : but_e.BackgroundImage = ImListsq.Images(26) : but_e.PressedImage = ImListsq.Images(27)
        but_clr = New PictureButton() : but_clr.Parent = Pnlkeybrdnew : but_clr.Bounds = New Rectangle(132, 56, 45, 23) : but_clr.ForeColor = Color.Black : but_clr.BackgroundImage = ImListsq.Images(28) : but_clr.PressedImage = ImListsq.Images(29)
        but_uconv = New PictureButton() : but_uconv.Parent = Pnlkeybrdnew : but_uconv.Bounds = New Rectangle(176, 56, 45, 23) : but_uconv.ForeColor = Color.Black : but_uconv.BackgroundImage = ImListsq.Images(30) : but_uconv.PressedImage = ImListsq.Images(31)
        but_bcsp = New PictureButton() : but_bcsp.Parent = Pnlkeybrdnew : but_bcsp.Bounds = New Rectangle(132, 80, 45, 23) : but_bcsp.ForeColor = Color.Black : but_bcsp.BackgroundImage = ImListsq.Images(32) : but_bcsp.PressedImage = ImListsq.Images(33)
        but_c = New PictureButton() : but_c.Parent = Pnlkeybrdnew : but_c.Bounds = New Rectangle(176, 80, 45, 23) : but_c.ForeColor = Color.Black : but_c.BackgroundImage = ImListsq.Images(34) : but_c.PressedImage = ImListsq.Images(35)
        ' OK spans the last two columns: 89 = 45 + 44 wide from x=132. It takes its normal and
        ' pressed pictures from the separate ImListsqok list.
        but_ok = New PictureButton() : but_ok.Parent = Pnlkeybrdnew : but_ok.Bounds = New Rectangle(132, 104, 89, 23) : but_ok.ForeColor = Color.Black : but_ok.BackgroundImage = ImListsqok.Images(0) : but_ok.PressedImage = ImListsqok.Images(1)

    End Sub

    ''' <summary>
    ''' A square screen, where width equals height, matches neither branch, so no layout is built.
    ''' Any exception is caught and ignored, so a failure partway leaves only the controls placed
    ''' before it.
    ''' </summary>
    Sub Loadcontrols()
        Try
            ' For example, a 320x240 screen takes the landscape branch and a 240x320 screen takes
            ' the portrait branch.
            If (Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height) Then
                LandScape()
            ElseIf Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height Then
                Potrait()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The save panel, keypad panel and list panel overlap the scrolling panel, so each starts with
    ''' Visible = False and must be shown by other code. The form's ClientSize is set only near the
    ''' end, after the size checks below have read Width and Height.
    ''' </summary>
    Sub LandScape()
        Me.Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)
        ' txtCommon sits at the top of the keypad panel and is 28 tall, so keypad rows starting at
        ' y=32 fall just below it. The panel's 127-pixel height equals the bottom row's 104 plus
        ' its 23-pixel button height.
        Me.Pnlkeybrdnew.Controls.Add(Me.txtCommon)
        Me.Pnlkeybrdnew.Location = New System.Drawing.Point(0, 34)
        Me.Pnlkeybrdnew.Size = New System.Drawing.Size(306, 127)
        Pnlkeybrdnew.Visible = False

        Me.txtCommon.Location = New System.Drawing.Point(0, 1)
        Me.txtCommon.Multiline = True
        Me.txtCommon.Size = New System.Drawing.Size(304, 28)
        Me.txtCommon.Text = ""
        ' Rows are 26 pixels apart: labels at y=64, 90, 116 and 142, text boxes two pixels higher
        ' at 62, 88, 114 and 140. The labels fill x=2 to 168 and the boxes start at x=176.
        Me.lblvalues1.Location = New System.Drawing.Point(2, 64)
        Me.lblvalues1.Size = New System.Drawing.Size(166, 20)
        Me.lblvalues1.TextAlign = ContentAlignment.TopLeft
        Me.lblvalues2.Location = New System.Drawing.Point(2, 90)
        Me.lblvalues2.Size = New System.Drawing.Size(166, 20)
        Me.lblvalues2.TextAlign = ContentAlignment.TopLeft
        Me.txtValues1.Location = New System.Drawing.Point(176, 62)
        Me.txtValues1.Size = New System.Drawing.Size(120, 22)
        Me.txtValues1.Text = ""
        Me.lblvalues3.Location = New System.Drawing.Point(2, 116)
        Me.lblvalues3.Size = New System.Drawing.Size(166, 20)
        Me.lblvalues3.TextAlign = ContentAlignment.TopLeft
        Me.txtValues3.Location = New System.Drawing.Point(176, 114)
        Me.txtValues3.Size = New System.Drawing.Size(120, 22)
        Me.txtValues3.Text = ""
        ' Panel18 is a one-pixel-wide black strip that draws a line down the save panel's left
        ' edge. TextBox3 takes the file name, with Save and Cancel below it.
        Me.Panelsave.BackColor = Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        Panelsave.Visible = False

        Me.Panel18.BackColor = Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        Label2.Font = New Font("Tahoma", 12, FontStyle.Regular)
        Me.Label2.ForeColor = Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Size = New System.Drawing.Size(250, 22)
        Me.Label2.Text = "File Name :"
        Me.TextBox3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox3.Text = ""
        Buttonsave.Font = New Font("Tahoma", 9, FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        Buttoncancel.Font = New Font("Tahoma", 9, FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        ' Called before MainMenu1 is assigned as the form's menu at the end of this method.
        Add_menu_items()

        Me.lblvalues4.Location = New System.Drawing.Point(2, 142)
        Me.lblvalues4.Size = New System.Drawing.Size(166, 20)
        Me.lblvalues4.TextAlign = ContentAlignment.TopLeft

        Me.txtValues2.Location = New System.Drawing.Point(176, 88)
        Me.txtValues2.Size = New System.Drawing.Size(120, 22)
        Me.txtValues2.Text = ""
        Me.txtValues4.Location = New System.Drawing.Point(176, 140)
        Me.txtValues4.Size = New System.Drawing.Size(120, 22)
        Me.txtValues4.Text = ""
        Me.Label1.ForeColor = Color.Red
        Me.Label1.Location = New System.Drawing.Point(2, 38)
        Me.Label1.Size = New System.Drawing.Size(298, 20)
        Label1.TextAlign = ContentAlignment.TopCenter
        ' The last row ends at 142 + 22 = 164, inside Panelscroll1's 166-pixel height.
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
        Me.Panelscroll1.Size = New System.Drawing.Size(304, 166)

        ' Runs after pnl_options has been added to Panelscroll1.
        Options_panel_land()

        Me.Paneliput.Controls.Add(Me.lblTitle)
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        ' This test and the two below share one condition: a 400-wide form that is 214 or 188
        ' tall. Any other size gets the 320 widths.
        If ((Me.Height = 214 And Me.Width = 400) Or (Me.Height = 188 And Me.Width = 400)) Then
            Me.Paneliput.Size = New System.Drawing.Size(400, 34)
        Else
            Me.Paneliput.Size = New System.Drawing.Size(320, 34)
        End If
        Me.lblTitle.BackColor = Color.Gainsboro
        Me.lblTitle.Font = New Font("Tahoma", 9.75!, FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        ' lblTitle is a text box whose input is capped at 30 characters.
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = ScrollBars.Vertical
        If ((Me.Height = 214 And Me.Width = 400) Or (Me.Height = 188 And Me.Width = 400)) Then
            Me.lblTitle.Size = New System.Drawing.Size(400, 30)
        Else
            Me.lblTitle.Size = New System.Drawing.Size(320, 30)
        End If
        Me.lblTitle.Text = ""
        Me.lblTitle.TextAlign = HorizontalAlignment.Center
        ' The scrollbar is 13 wide, so x=387 puts its right edge at 400 and x=307 puts it at 320,
        ' matching the title strip's width in each case.
        If ((Me.Height = 214 And Me.Width = 400) Or (Me.Height = 188 And Me.Width = 400)) Then
            Me.VScrollBar1.Location = New System.Drawing.Point(387, 29)
        Else
            Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        End If

        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 159)


        ' The list takes the top 156 pixels of Panel4. The two buttons sit 4 pixels below it at
        ' y=160 and, 24 tall, end at 184 inside the panel's 188 pixels.
        Me.Panel4.BackColor = Color.White
        Me.Panel4.Controls.Add(Me.lstbox)
        Me.Panel4.Size = New System.Drawing.Size(320, 188)
        Me.Panel4.Visible = False

        Me.lstbox.Size = New System.Drawing.Size(316, 156)
        Me.lstbox.Visible = False


        ' unitok uses ImageList1 images 0 and 1, and butcnl uses 2 and 3, as normal and pressed
        ' pictures.
        Me.unitok = New PictureButton() : Me.unitok.Parent = Panel4 : Me.unitok.Bounds = New System.Drawing.Rectangle(32, 160, 110, 24) : Me.unitok.ForeColor = Color.Black : Me.unitok.BackgroundImage = Me.ImageList1.Images(0) : Me.unitok.PressedImage = Me.ImageList1.Images(1)
        Me.butcnl = New PictureButton() : Me.butcnl.Parent = Panel4 : Me.butcnl.Bounds = New System.Drawing.Rectangle(166, 160, 110, 24) : Me.butcnl.ForeColor = Color.Black : Me.butcnl.BackgroundImage = Me.ImageList1.Images(2) : Me.butcnl.PressedImage = Me.ImageList1.Images(3)


        ' Runs once the keypad panel holds txtCommon and before the panel is added to the form.
        landscape_Panelnokey()

        Me.Controls.Add(Me.Pnlkeybrdnew)
        ' The 166-pixel client height matches Panelscroll1's height.
        Me.ClientSize = New System.Drawing.Size(314, 166)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.Paneliput)
        Me.Controls.Add(Me.Panelscroll1)
        Me.Controls.Add(Me.Panelsave)
        Me.Controls.Add(Me.Panel4)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False

    End Sub


#End Region

#Region "INITIALIZECOMPONTNTS"

#End Region

End Class

' Lays out the form's controls for one of two screen shapes and runs a small Yes/No options panel.
' LandScape_resize and Potrait_resize each move the same shared controls into their parent panels
' and give them fixed pixel bounds. Some of those bounds are picked from the form's current Width
' and Height, so the form must already have its final size when either method is called. Each
' method then calls a helper for the options panel and one for the keyboard-free panel, and
' finally adds the top-level panels to the form. The options panel holds a committed choice in
' iputpnl_yn_status and a pending one in iputpanel_y_n: MenuItem5 seeds the radio buttons from the
' committed value, the radio handlers update the pending value, OK copies pending to committed,
' and Cancel only hides the panel.
Imports Microsoft.VisualBasic
Partial Public Class frm444ELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Landscape layout. The label and text-box rows sit 26 pixels apart (y 64, 90, 116, 142).
    ''' Labels are 166 wide at x 2 and boxes are 120 wide at x 176, so the rows fit inside the
    ''' 304-wide Panelscroll1.
    ''' </summary>
    Sub LandScape_resize() 'Form 03


        Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)
        ' txtCommon is parented to Pnlkeybrdnew, so its location below is relative to that panel.
        ' The panel itself starts hidden.
        Me.Pnlkeybrdnew.Controls.Add(Me.txtCommon)


        Me.Pnlkeybrdnew.Location = New System.Drawing.Point(0, 34)
        Me.Pnlkeybrdnew.Size = New System.Drawing.Size(306, 127)
        Me.Pnlkeybrdnew.Visible = False


        Me.txtCommon.Location = New System.Drawing.Point(0, 1)
        Me.txtCommon.Multiline = True
        Me.txtCommon.Size = New System.Drawing.Size(304, 28)
        Me.txtCommon.Text = ""
        Me.lblvalues1.Location = New System.Drawing.Point(2, 64)
        Me.lblvalues1.Size = New System.Drawing.Size(166, 20)
        Me.lblvalues1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblvalues2.Location = New System.Drawing.Point(2, 90)
        Me.lblvalues2.Size = New System.Drawing.Size(166, 20)
        Me.lblvalues2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.txtValues1.Location = New System.Drawing.Point(176, 62)
        Me.txtValues1.Size = New System.Drawing.Size(120, 22)
        Me.lblvalues3.Location = New System.Drawing.Point(2, 116)
        Me.lblvalues3.Size = New System.Drawing.Size(166, 20)
        Me.lblvalues3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.txtValues3.Location = New System.Drawing.Point(176, 114)
        Me.txtValues3.Size = New System.Drawing.Size(120, 22)
        Me.lblvalues4.Location = New System.Drawing.Point(2, 142)
        Me.lblvalues4.Size = New System.Drawing.Size(166, 20)
        Me.lblvalues4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.txtValues2.Location = New System.Drawing.Point(176, 88)
        Me.txtValues2.Size = New System.Drawing.Size(120, 22)
        Me.txtValues4.Location = New System.Drawing.Point(176, 140)
        Me.txtValues4.Size = New System.Drawing.Size(120, 22)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(2, 38)
        Me.Label1.Size = New System.Drawing.Size(298, 20)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter

        ' The value rows, Label1 and pnl_options are parented to Panelscroll1, so their
        ' coordinates are measured from that panel rather than from the form. Potrait_resize makes
        ' the same calls, so both layouts share these control objects.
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
        ' Called only after pnl_options has been added to Panelscroll1 above.
        Options_panel_land()

        Me.Paneliput.Controls.Add(Me.lblTitle)
        Me.Paneliput.Location = New System.Drawing.Point(0, -4)
        ' Only a form 400 wide and either 214 or 188 tall gets the 400-wide title strip; every
        ' other size gets 320. The same test is repeated for lblTitle and VScrollBar1 so all three
        ' stay aligned. These checks read the size the form has before ClientSize is set further
        ' down.
        If (Me.Height = 214 And Me.Width = 400) Or (Me.Height = 188 And Me.Width = 400) Then
            Me.Paneliput.Size = New System.Drawing.Size(400, 34)
        Else
            Me.Paneliput.Size = New System.Drawing.Size(320, 34)
        End If
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        ' lblTitle is an editable text box despite its name; input is capped at 30 characters and
        ' wraps with a vertical scroll bar.
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        If (Me.Height = 214 And Me.Width = 400) Or (Me.Height = 188 And Me.Width = 400) Then
            Me.lblTitle.Size = New System.Drawing.Size(400, 30)
        Else
            Me.lblTitle.Size = New System.Drawing.Size(320, 30)
        End If
        Me.lblTitle.Text = ""
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        If (Me.Height = 214 And Me.Width = 400) Or (Me.Height = 188 And Me.Width = 400) Then
            ' The bar is 13 wide, so x 387 and x 307 place its right edge on the 400 or 320 pixel
            ' form edge.
            Me.VScrollBar1.Location = New System.Drawing.Point(387, 29)
        Else
            Me.VScrollBar1.Location = New System.Drawing.Point(307, 29)
        End If
        Me.VScrollBar1.Maximum = 91

        Me.VScrollBar1.Size = New System.Drawing.Size(13, 159)
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        ' Panelsave is the hidden file-name prompt holding a text box and the Save and Cancel
        ' buttons. It is drawn over the value area.
        Me.Panelsave.Location = New System.Drawing.Point(24, 36)
        Me.Panelsave.Size = New System.Drawing.Size(260, 110)
        Me.Panelsave.Visible = False
        ' Panel18 is a 1-pixel black strip, 102 high, along the left edge of the save prompt.
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(0, 2)
        Me.Panel18.Size = New System.Drawing.Size(1, 102)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Size = New System.Drawing.Size(250, 22)
        Me.Label2.Text = "File Name :"
        Me.TextBox3.Location = New System.Drawing.Point(4, 36)
        Me.TextBox3.Size = New System.Drawing.Size(252, 22)
        Me.TextBox3.Text = ""
        Me.Buttonsave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttonsave.Location = New System.Drawing.Point(22, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(154, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        Me.Panel4.Size = New System.Drawing.Size(320, 188)

        Me.lstbox.Size = New System.Drawing.Size(316, 156)

        ' The OK and Cancel buttons share row y 160, just below lstbox's 156-pixel height.
        Me.unitok.Bounds = New System.Drawing.Rectangle(32, 160, 110, 24)
        Me.butcnl.Bounds = New System.Drawing.Rectangle(166, 160, 110, 24)
        landscaperesize_Panelnokey()
        Me.Controls.Add(Me.Pnlkeybrdnew)
        ' ClientSize is set only after the width tests above have run, so those tests see the
        ' earlier size. Potrait_resize sets no ClientSize at all.
        Me.ClientSize = New System.Drawing.Size(314, 166)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.Paneliput)
        Me.Controls.Add(Me.Panelscroll1)
        Me.Controls.Add(Me.Panelsave)
        Me.Controls.Add(Me.Panel4)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
    End Sub
    ''' <summary>
    ''' Portrait layout. Rows sit 34 pixels apart (y 68, 102, 136, 170), labels are 122 wide in
    ''' 8-point Tahoma, and boxes are 100 wide at x 126.
    ''' </summary>
    Sub Potrait_resize()  'Form 01

        Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)
        Me.Pnlkeybrdnew.Controls.Add(Me.txtCommon)


        Me.Pnlkeybrdnew.Location = New System.Drawing.Point(0, 34)
        Me.Pnlkeybrdnew.Size = New System.Drawing.Size(242, 208)
        Me.Pnlkeybrdnew.Visible = False

        Me.txtCommon.Location = New System.Drawing.Point(0, 4)
        Me.txtCommon.Multiline = True
        Me.txtCommon.Size = New System.Drawing.Size(240, 28)
        Me.txtCommon.Text = ""
        Me.lblvalues1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblvalues1.Location = New System.Drawing.Point(2, 68)
        Me.lblvalues1.Size = New System.Drawing.Size(122, 20)
        Me.lblvalues2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblvalues2.Location = New System.Drawing.Point(2, 102)
        Me.lblvalues2.Size = New System.Drawing.Size(122, 20)
        Me.txtValues1.Location = New System.Drawing.Point(126, 66)
        Me.txtValues1.Size = New System.Drawing.Size(100, 22)
        Me.lblvalues3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblvalues3.Location = New System.Drawing.Point(2, 136)
        Me.lblvalues3.Size = New System.Drawing.Size(122, 20)
        Me.txtValues3.Location = New System.Drawing.Point(126, 134)
        Me.txtValues3.Size = New System.Drawing.Size(100, 22)
        Me.lblvalues4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblvalues4.Location = New System.Drawing.Point(2, 170)
        Me.lblvalues4.Size = New System.Drawing.Size(122, 20)
        Me.txtValues2.Location = New System.Drawing.Point(126, 100)
        Me.txtValues2.Size = New System.Drawing.Size(100, 22)
        Me.txtValues4.Location = New System.Drawing.Point(126, 168)
        Me.txtValues4.Size = New System.Drawing.Size(100, 22)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(2, 38)
        Me.Label1.Size = New System.Drawing.Size(224, 20)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        ' A taller portrait form (374 or 348 high, 240 wide) gets a 320-high scroll area; any
        ' other size gets 260. The scroll bar further down follows the same test, taking 320 or
        ' 239.
        If (Me.Height = 374 And Me.Width = 240) Or (Me.Height = 348 And Me.Width = 240) Then
            Me.Panelscroll1.Size = New System.Drawing.Size(228, 320)
        Else
            Me.Panelscroll1.Size = New System.Drawing.Size(228, 260)
        End If

        Options_panel_potrait()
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
        ' x 227 plus the bar's 13-pixel width puts it on the 240-pixel right edge.
        Me.VScrollBar1.Location = New System.Drawing.Point(227, 29)
        Me.VScrollBar1.Maximum = 91
        If (Me.Height = 374 And Me.Width = 240) Or (Me.Height = 348 And Me.Width = 240) Then
            Me.VScrollBar1.Size = New System.Drawing.Size(13, 320)
        Else
            Me.VScrollBar1.Size = New System.Drawing.Size(13, 239)
        End If
        Me.Panelsave.BackColor = System.Drawing.Color.White
        ' Only the portrait layout adds Panel6 to the save prompt.
        Me.Panelsave.Controls.Add(Me.Panel6)
        Me.Panelsave.Controls.Add(Me.Panel18)
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        ' The prompt is narrowed to 216 wide here, so its text box and label shrink to 200.
        Me.Panelsave.Location = New System.Drawing.Point(9, 80)
        Me.Panelsave.Size = New System.Drawing.Size(216, 122)
        Me.Panelsave.Visible = False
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
        Me.Buttonsave.Location = New System.Drawing.Point(32, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 20)
        Me.Buttonsave.Text = "Save"
        Me.Buttoncancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 20)
        Me.Buttoncancel.Text = "Cancel"

        Me.Panel4.Size = New System.Drawing.Size(248, 268)

        Me.lstbox.Size = New System.Drawing.Size(240, 226)

        ' The buttons sit at y 238, below the 226-high lstbox.
        Me.unitok.Bounds = New System.Drawing.Rectangle(6, 238, 110, 24)
        Me.butcnl.Bounds = New System.Drawing.Rectangle(124, 238, 110, 24)
        Potraitresize_Panelnokey()
        Me.Controls.Add(Me.Pnlkeybrdnew)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.Paneliput)
        Me.Controls.Add(Me.Panelscroll1)
        Me.Controls.Add(Me.Panelsave)
        Me.Controls.Add(Me.Panel4)


        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
    End Sub


    ''' <summary>
    ''' Opens the options panel in front of the value rows and sets the radio buttons to match the
    ''' committed choice.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        pnl_options.BringToFront()
        pnl_options.Visible = True
        ' A status of 1 selects Yes and 2 selects No. Any other value, such as an unset 0, falls
        ' through to Yes with a pending value of 1.
        If iputpnl_yn_status = 1 Then
            option_y.Checked = True
            option_n.Checked = False
            ' Changing Checked above can fire both CheckedChanged handlers, and each handler
            ' overwrites iputpanel_y_n. This assignment runs after them, so on opening the pending
            ' value matches the committed one whatever order the handlers ran in.
            iputpanel_y_n = iputpnl_yn_status
        ElseIf iputpnl_yn_status = 2 Then
            option_y.Checked = False
            option_n.Checked = True
            iputpanel_y_n = iputpnl_yn_status
        Else
            option_y.Checked = True
            option_n.Checked = False
            iputpanel_y_n = 1
        End If
    End Sub

    ''' <summary>
    ''' Draws a two-pixel black frame on the options panel. The frame size is chosen from the exact
    ''' form size; any size not listed leaves the panel unframed.
    ''' </summary>
    Private Sub pnl_options_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnl_options.Paint
        Dim pn As New Pen(Color.Black)
        Dim Gr As Graphics = e.Graphics
        Try

            If Me.Height = 268 And Me.Width = 240 Then 'Form 01
                ' With a 1-pixel pen, DrawRectangle covers width+1 pixels, so 215 by 121 spans 216
                ' by 122. The second rectangle, one pixel in and two smaller, adds the inner line
                ' of the frame.
                Gr.DrawRectangle(pn, 0, 0, 215, 121)
                Gr.DrawRectangle(pn, 1, 1, 213, 119)
            ElseIf Me.Height = 188 And Me.Width = 320 Then 'Form 03
                Gr.DrawRectangle(pn, 0, 0, 259, 109)
                Gr.DrawRectangle(pn, 1, 1, 257, 107)
            ElseIf Me.Height = 240 And Me.Width = 240 Or (Me.Height = 240 And Me.Width = 188) Or (Me.Height = 188 And Me.Width = 240) Or Me.Height = 214 And Me.Width = 240 Or (Me.Height = 240 And Me.Width = 214) Then 'Form 02
                Gr.DrawRectangle(pn, 0, 0, 201, 85)
                Gr.DrawRectangle(pn, 1, 1, 199, 83)
            End If
            pn.Dispose()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so iputpanel_y_n ends up set by
    ''' whichever of the two handlers runs last.
    ''' </summary>
    Private Sub option_y_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles option_y.CheckedChanged
        iputpanel_y_n = 1
    End Sub

    Private Sub option_n_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles option_n.CheckedChanged
        ' Selecting No stores 2 as the pending value. MenuItem5_Click reads 2 back as No when the
        ' panel is opened again.
        iputpanel_y_n = 2
    End Sub


    ''' <summary>
    ''' Commits the pending choice. Only this button changes iputpnl_yn_status.
    ''' </summary>
    Private Sub OptionOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionOK.Click
        iputpnl_yn_status = iputpanel_y_n
        pnl_options.Visible = False

    End Sub

    ''' <summary>
    ''' Leaves iputpnl_yn_status unchanged. The next time MenuItem5 opens the panel, it reseeds the
    ''' pending value from that committed status, which discards whatever was picked before Cancel.
    ''' </summary>
    Private Sub OptionCan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionCan.Click
        pnl_options.Visible = False
    End Sub

End Class

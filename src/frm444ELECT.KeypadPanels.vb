' Builds and lays out an on-screen keypad of EngCalc.PictureButton keys on Pnlkeybrdnew for
' landscape and portrait screens, and copies stored preference codes into the working settings.
' The Resize handler compares the primary screen's width and height. It calls LandScape_resize or
' Potrait_resize only when the matching orientation flag is False, and it does nothing until
' bool_Intialize is set. The two *_Panelnokey methods create every key and give it its images. The
' two *resize_Panelnokey methods only move keys that already exist, so one of the create methods
' must run first or they dereference Nothing. preferencefun turns status codes into unit,
' answer-format and input-panel settings, falling back to defaults for codes it does not
' recognise.
Partial Public Class frm444ELECT
    Inherits System.Windows.Forms.Form

#Region "   KeyPad Button Declarations  "
#End Region

    ''' <summary>
    ''' Three status codes map onto working values: us_met_status 1 or 2 goes to strunitmode
    ''' (otherwise 1), Ans_prefer_status 1 to 3 goes to Ans_prefer (otherwise 3), and
    ''' iputpnl_yn_status 1 or 2 goes to iputpanel_y_n (otherwise 1). For example, us_met_status 0
    ''' gives strunitmode 1 with metric checked.
    ''' </summary>
    Public Sub preferencefun()
        ' The settings form is only created so its controls can be set; it is never shown here.
        Dim frmMainSettingsobj As New frmMainSettings

        ' Code 1 checks metric and code 2 checks US units; any other value falls back to metric.
        If us_met_status = 1 Then
            frmMainSettingsobj.radio_metric.Checked = True
            frmMainSettingsobj.radio_us.Checked = False
            strunitmode = us_met_status
        ElseIf us_met_status = 2 Then
            frmMainSettingsobj.radio_metric.Checked = False
            frmMainSettingsobj.radio_us.Checked = True
            strunitmode = us_met_status
        Else
            frmMainSettingsobj.radio_metric.Checked = True
            frmMainSettingsobj.radio_us.Checked = False
            ' The fallback stores the literal 1, not the status, so an out-of-range code such as 5
            ' becomes 1 in strunitmode.
            strunitmode = 1
        End If

        ' Answer-format codes are 3 for normal, 2 for scientific and 1 for fixed; any other code
        ' falls back to normal and stores 3.
        If (Ans_prefer_status = 3) Then
            frmMainSettingsobj.radio_normal.Checked = True
            frmMainSettingsobj.radio_sci.Checked = False
            frmMainSettingsobj.radio_fix.Checked = False
            Ans_prefer = Ans_prefer_status

        ElseIf (Ans_prefer_status = 2) Then
            frmMainSettingsobj.radio_normal.Checked = False
            frmMainSettingsobj.radio_sci.Checked = True
            frmMainSettingsobj.radio_fix.Checked = False
            Ans_prefer = Ans_prefer_status
        ElseIf (Ans_prefer_status = 1) Then
            frmMainSettingsobj.radio_normal.Checked = False
            frmMainSettingsobj.radio_sci.Checked = False
            frmMainSettingsobj.radio_fix.Checked = True
            Ans_prefer = Ans_prefer_status
            ' Only fixed mode copies DecPoint_status, so in normal or scientific mode DecPoint
            ' keeps whatever value it already had.
            DecPoint = DecPoint_status
            ' DecPoint is used as a zero-based index into Combo_dec's items, so it must lie
            ' between 0 and the item count minus one; outside that range Items.Item throws, and
            ' this method does not catch it.
            frmMainSettingsobj.Combo_dec.SelectedItem = frmMainSettingsobj.Combo_dec.Items.Item(DecPoint)
        Else
            frmMainSettingsobj.radio_normal.Checked = True
            frmMainSettingsobj.radio_sci.Checked = False
            frmMainSettingsobj.radio_fix.Checked = False
            Ans_prefer = 3

        End If

        ' Input-panel code 1 means yes, 2 means no, and any other value falls back to yes with 1
        ' stored.
        If iputpnl_yn_status = 1 Then
            frmMainSettingsobj.Y_iputpanel.Checked = True
            frmMainSettingsobj.N_iputpanel.Checked = False
            iputpanel_y_n = iputpnl_yn_status
        ElseIf (iputpnl_yn_status = 2) Then
            frmMainSettingsobj.Y_iputpanel.Checked = False
            frmMainSettingsobj.N_iputpanel.Checked = True
            iputpanel_y_n = iputpnl_yn_status
        Else
            frmMainSettingsobj.Y_iputpanel.Checked = True
            frmMainSettingsobj.N_iputpanel.Checked = False
            iputpanel_y_n = 1
        End If
        ' Disposing the form discards every radio and combo state set above; only the module-level
        ' values assigned along the way remain.
        frmMainSettingsobj.Dispose()
    End Sub

    ''' <summary>
    ''' Relays out the keypad when the screen orientation changes. Orientation comes from the
    ''' primary screen's bounds, not from the form's own size.
    ''' </summary>
    Private Sub frm444_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Try
            ' Until bool_Intialize is True, resize events are ignored, so resizes raised while the
            ' form is still being set up do not trigger a relayout.
            If bool_Intialize = False Then Exit Sub

            ' A screen wider than it is tall, such as 320x240, counts as landscape, and 240x320
            ' counts as portrait; a square screen matches neither branch and leaves the layout as
            ' it is.
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                ' A relayout happens only if bool_LandScape is still False. Clearing bool_Potrait
                ' means a later switch back to portrait will relayout again, because nothing here
                ' sets either flag to True.
                If bool_LandScape = False Then LandScape_resize()
                bool_Potrait = False
            Else
                If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width < System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                    ' This mirrors the landscape branch: it relays out only if bool_Potrait is
                    ' False, then clears bool_LandScape so the next landscape switch is handled.
                    If bool_Potrait = False Then Potrait_resize()
                    bool_LandScape = False
                End If
            End If
        Catch ex As Exception


        End Try


    End Sub
#Region "         LandScape Start       "

    ''' <summary>
    ''' Moves the existing keys onto the landscape grid. Keys are 45x33 on a 46-pixel column pitch
    ''' (x = 0, 46, 92, 138, 184, 230) and a 32-pixel row pitch (y = 29, 61, 93), which leaves a
    ''' one-pixel gap. Digits 6 to 9 fill the top row, 2 to 5 the middle row, and 1, 0, ad and dec
    ''' the bottom row.
    ''' </summary>
    Public Sub landscaperesize_Panelnokey()

        but_dec.Bounds = New Rectangle(138, 93, 45, 33)
        but_ad.Bounds = New Rectangle(92, 93, 45, 33)
        but_0.Bounds = New Rectangle(46, 93, 45, 33)
        but_1.Bounds = New Rectangle(0, 93, 45, 33)
        but_2.Bounds = New Rectangle(0, 61, 45, 33)
        but_3.Bounds = New Rectangle(46, 61, 45, 33)
        but_4.Bounds = New Rectangle(92, 61, 45, 33)
        but_5.Bounds = New Rectangle(138, 61, 45, 33)
        but_6.Bounds = New Rectangle(0, 29, 45, 33)
        but_7.Bounds = New Rectangle(46, 29, 45, 33)
        but_8.Bounds = New Rectangle(92, 29, 45, 33)
        but_9.Bounds = New Rectangle(138, 29, 45, 33)
        but_pi.Bounds = New Rectangle(184, 29, 45, 33)
        but_e.Bounds = New Rectangle(230, 29, 45, 33)


        ' The two right-hand columns hold clr and uconv in the middle row and bcsp and c in the
        ' bottom row.
        but_clr.Bounds = New Rectangle(184, 61, 45, 33)
        but_uconv.Bounds = New Rectangle(230, 61, 45, 33)
        but_bcsp.Bounds = New Rectangle(184, 93, 45, 33)
        but_c.Bounds = New Rectangle(230, 93, 45, 33)
        ' The previous butlan_ok is disposed before a new one is made, so repeated landscape
        ' switches do not stack extra OK keys on the panel.
        If butlan_ok IsNot Nothing Then butlan_ok.Dispose()
        butlan_ok = New EngCalc.PictureButton
        butlan_ok.Parent = Pnlkeybrdnew
        ' The OK key sits in a seventh column at x 276 and is 97 pixels tall. That runs from y 29
        ' to 126, covering all three key rows (93 + 33 = 126).
        butlan_ok.Bounds = New Rectangle(276, 29, 26, 97)
        butlan_ok.ForeColor = Color.Black
        ' ImListlanok index 0 is the normal image and index 1 the pressed image.
        butlan_ok.BackgroundImage = ImListlanok.Images(0)
        butlan_ok.PressedImage = ImListlanok.Images(1)

    End Sub

    ''' <summary>
    ''' Creates every keypad key as a new PictureButton on Pnlkeybrdnew at its landscape position.
    ''' ImList2 index 0 is dec, 1 to 10 are digits 0 to 9, 11 is ad, 12 pi, 13 e, 14 clr, 15 uconv,
    ''' 16 bcsp and 17 c.
    ''' </summary>
    Public Sub landscape_Panelnokey()
        but_dec = New EngCalc.PictureButton
        but_dec.Parent = Pnlkeybrdnew
        but_dec.Bounds = New Rectangle(138, 93, 45, 33)
        but_dec.ForeColor = Color.Black
        but_dec.BackgroundImage = ImList2.Images(0)
        ' Each key takes its pressed image from ImList2p at the same index as its normal image in
        ' ImList2, so the two image lists must stay in the same order.
        but_dec.PressedImage = ImList2p.Images(0)

        but_ad = New EngCalc.PictureButton
        but_ad.Parent = Pnlkeybrdnew
        but_ad.Bounds = New Rectangle(92, 93, 45, 33)
        but_ad.ForeColor = Color.Black
        ' ad uses index 11, after the ten digits, even though it sits between 0 and dec on screen.
        but_ad.BackgroundImage = ImList2.Images(11)
        but_ad.PressedImage = ImList2p.Images(11)

        but_0 = New EngCalc.PictureButton
        but_0.Parent = Pnlkeybrdnew
        but_0.Bounds = New Rectangle(46, 93, 45, 33)
        but_0.ForeColor = Color.Black
        but_0.BackgroundImage = ImList2.Images(1)
        but_0.PressedImage = ImList2p.Images(1)

        but_1 = New EngCalc.PictureButton
        but_1.Parent = Pnlkeybrdnew
        but_1.Bounds = New Rectangle(0, 93, 45, 33)
        but_1.ForeColor = Color.Black
        but_1.BackgroundImage = ImList2.Images(2)
        but_1.PressedImage = ImList2p.Images(2)

        but_2 = New EngCalc.PictureButton
        but_2.Parent = Pnlkeybrdnew
        but_2.Bounds = New Rectangle(0, 61, 45, 33)
        but_2.ForeColor = Color.Black
        but_2.BackgroundImage = ImList2.Images(3)
        but_2.PressedImage = ImList2p.Images(3)


        but_3 = New EngCalc.PictureButton
        but_3.Parent = Pnlkeybrdnew
        but_3.Bounds = New Rectangle(46, 61, 45, 33)
        but_3.ForeColor = Color.Black
        but_3.BackgroundImage = ImList2.Images(4)
        but_3.PressedImage = ImList2p.Images(4)

        but_4 = New EngCalc.PictureButton
        but_4.Parent = Pnlkeybrdnew
        but_4.Bounds = New Rectangle(92, 61, 45, 33)
        but_4.ForeColor = Color.Black
        but_4.BackgroundImage = ImList2.Images(5)
        but_4.PressedImage = ImList2p.Images(5)

        but_5 = New EngCalc.PictureButton
        but_5.Parent = Pnlkeybrdnew
        but_5.Bounds = New Rectangle(138, 61, 45, 33)
        but_5.ForeColor = Color.Black
        but_5.BackgroundImage = ImList2.Images(6)
        but_5.PressedImage = ImList2p.Images(6)

        but_6 = New EngCalc.PictureButton
        but_6.Parent = Pnlkeybrdnew
        but_6.Bounds = New Rectangle(0, 29, 45, 33)
        but_6.ForeColor = Color.Black
        but_6.BackgroundImage = ImList2.Images(7)
        but_6.PressedImage = ImList2p.Images(7)

        but_7 = New EngCalc.PictureButton
        but_7.Parent = Pnlkeybrdnew
        but_7.Bounds = New Rectangle(46, 29, 45, 33)
        but_7.ForeColor = Color.Black
        but_7.BackgroundImage = ImList2.Images(8)
        but_7.PressedImage = ImList2p.Images(8)

        but_8 = New EngCalc.PictureButton
        but_8.Parent = Pnlkeybrdnew
        but_8.Bounds = New Rectangle(92, 29, 45, 33)
        but_8.ForeColor = Color.Black
        but_8.BackgroundImage = ImList2.Images(9)
        but_8.PressedImage = ImList2p.Images(9)

        but_9 = New EngCalc.PictureButton
        but_9.Parent = Pnlkeybrdnew
        but_9.Bounds = New Rectangle(138, 29, 45, 33)
        but_9.ForeColor = Color.Black
        but_9.BackgroundImage = ImList2.Images(10)
        but_9.PressedImage = ImList2p.Images(10)

        but_pi = New EngCalc.PictureButton
        but_pi.Parent = Pnlkeybrdnew
        but_pi.Bounds = New Rectangle(184, 29, 45, 33)
        but_pi.ForeColor = Color.Black
        but_pi.BackgroundImage = ImList2.Images(12)
        but_pi.PressedImage = ImList2p.Images(12)

        but_e = New EngCalc.PictureButton
        but_e.Parent = Pnlkeybrdnew
        but_e.Bounds = New Rectangle(230, 29, 45, 33)
        but_e.ForeColor = Color.Black
        but_e.BackgroundImage = ImList2.Images(13)
        but_e.PressedImage = ImList2p.Images(13)

        but_clr = New EngCalc.PictureButton
        but_clr.Parent = Pnlkeybrdnew
        but_clr.Bounds = New Rectangle(184, 61, 45, 33)
        but_clr.ForeColor = Color.Black
        but_clr.BackgroundImage = ImList2.Images(14)
        but_clr.PressedImage = ImList2p.Images(14)

        but_uconv = New EngCalc.PictureButton
        but_uconv.Parent = Pnlkeybrdnew
        but_uconv.Bounds = New Rectangle(230, 61, 45, 33)
        but_uconv.ForeColor = Color.Black
        but_uconv.BackgroundImage = ImList2.Images(15)
        but_uconv.PressedImage = ImList2p.Images(15)

        but_bcsp = New EngCalc.PictureButton
        but_bcsp.Parent = Pnlkeybrdnew
        but_bcsp.Bounds = New Rectangle(184, 93, 45, 33)
        but_bcsp.ForeColor = Color.Black
        but_bcsp.BackgroundImage = ImList2.Images(16)
        but_bcsp.PressedImage = ImList2p.Images(16)

        but_c = New EngCalc.PictureButton
        but_c.Parent = Pnlkeybrdnew
        but_c.Bounds = New Rectangle(230, 93, 45, 33)
        but_c.ForeColor = Color.Black
        but_c.BackgroundImage = ImList2.Images(17)
        but_c.PressedImage = ImList2p.Images(17)

        ' In this create path the tall landscape OK key is held in but_ok, with the same bounds
        ' and ImListlanok images that the resize path gives butlan_ok.
        but_ok = New EngCalc.PictureButton
        but_ok.Parent = Pnlkeybrdnew
        but_ok.Bounds = New Rectangle(276, 29, 26, 97)


        but_ok.ForeColor = Color.Black
        but_ok.BackgroundImage = ImListlanok.Images(0)
        but_ok.PressedImage = ImListlanok.Images(1)

    End Sub

#End Region

#Region "         Potrait form  Start       "

    ''' <summary>
    ''' Moves the existing keys onto the portrait grid, a 48-pixel column pitch (x = 2, 50, 98, 146,
    ''' 194) and a 42-pixel row pitch (y = 38, 80, 122, 164). Digits follow calculator order: 7 to 9
    ''' on top, then 4 to 6, then 1 to 3, with 0, ad and dec at the bottom.
    ''' </summary>
    Public Sub Potraitresize_Panelnokey()
        but_dec.Bounds = New Rectangle(98, 164, 45, 33)
        but_ad.Bounds = New Rectangle(50, 164, 45, 33)
        but_0.Bounds = New Rectangle(2, 164, 45, 33)
        but_1.Bounds = New Rectangle(2, 122, 45, 33)
        but_2.Bounds = New Rectangle(50, 122, 45, 33)
        but_3.Bounds = New Rectangle(98, 122, 45, 33)
        but_4.Bounds = New Rectangle(2, 80, 45, 33)
        but_5.Bounds = New Rectangle(50, 80, 45, 33)
        but_6.Bounds = New Rectangle(98, 80, 45, 33)
        but_7.Bounds = New Rectangle(2, 38, 45, 33)
        but_8.Bounds = New Rectangle(50, 38, 45, 33)
        but_9.Bounds = New Rectangle(98, 38, 45, 33)
        but_pi.Bounds = New Rectangle(146, 38, 45, 33)
        but_e.Bounds = New Rectangle(194, 38, 45, 33)


        ' The two right-hand columns hold pi and e, clr and uconv, then bcsp and c, one pair per
        ' row.
        but_clr.Bounds = New Rectangle(146, 80, 45, 33)
        but_uconv.Bounds = New Rectangle(194, 80, 45, 33)
        but_bcsp.Bounds = New Rectangle(146, 122, 45, 33)
        but_c.Bounds = New Rectangle(194, 122, 45, 33)
        ' The previous butpot_ok is disposed before it is replaced, so switching to portrait again
        ' does not stack duplicate OK keys.
        If butpot_ok IsNot Nothing Then butpot_ok.Dispose()
        butpot_ok = New EngCalc.PictureButton
        butpot_ok.Parent = Pnlkeybrdnew
        ' The portrait OK key is 92 wide, from x 146 to 238, so it spans the last two columns of
        ' the bottom row.
        butpot_ok.Bounds = New Rectangle(146, 164, 92, 33)
        butpot_ok.ForeColor = Color.Black
        ' ImList3 index 0 is the normal portrait OK image and index 1 the pressed image.
        butpot_ok.BackgroundImage = ImList3.Images(0)
        butpot_ok.PressedImage = ImList3.Images(1)
    End Sub

    ''' <summary>
    ''' Creates every key fresh at its portrait position, using the same ImList2 and ImList2p
    ''' indexes as landscape_Panelnokey, so both layouts show the same faces on the same keys.
    ''' </summary>
    Public Sub Potrait_Panelnokey()


        but_dec = New EngCalc.PictureButton
        but_dec.Parent = Pnlkeybrdnew
        but_dec.Bounds = New Rectangle(98, 164, 45, 33)
        but_dec.ForeColor = Color.Black
        but_dec.BackgroundImage = ImList2.Images(0)
        but_dec.PressedImage = ImList2p.Images(0)

        but_ad = New EngCalc.PictureButton
        but_ad.Parent = Pnlkeybrdnew
        but_ad.Bounds = New Rectangle(50, 164, 45, 33)
        but_ad.ForeColor = Color.Black
        but_ad.BackgroundImage = ImList2.Images(11)
        but_ad.PressedImage = ImList2p.Images(11)

        but_0 = New EngCalc.PictureButton
        but_0.Parent = Pnlkeybrdnew
        but_0.Bounds = New Rectangle(2, 164, 45, 33)
        but_0.ForeColor = Color.Black
        but_0.BackgroundImage = ImList2.Images(1)
        but_0.PressedImage = ImList2p.Images(1)

        but_1 = New EngCalc.PictureButton
        but_1.Parent = Pnlkeybrdnew
        but_1.Bounds = New Rectangle(2, 122, 45, 33)
        but_1.ForeColor = Color.Black
        but_1.BackgroundImage = ImList2.Images(2)
        but_1.PressedImage = ImList2p.Images(2)

        but_2 = New EngCalc.PictureButton
        but_2.Parent = Pnlkeybrdnew
        but_2.Bounds = New Rectangle(50, 122, 45, 33)
        but_2.ForeColor = Color.Black
        but_2.BackgroundImage = ImList2.Images(3)
        but_2.PressedImage = ImList2p.Images(3)

        but_3 = New EngCalc.PictureButton
        but_3.Parent = Pnlkeybrdnew
        but_3.Bounds = New Rectangle(98, 122, 45, 33)
        but_3.ForeColor = Color.Black
        but_3.BackgroundImage = ImList2.Images(4)
        but_3.PressedImage = ImList2p.Images(4)

        but_4 = New EngCalc.PictureButton
        but_4.Parent = Pnlkeybrdnew
        but_4.Bounds = New Rectangle(2, 80, 45, 33)
        but_4.ForeColor = Color.Black
        but_4.BackgroundImage = ImList2.Images(5)
        but_4.PressedImage = ImList2p.Images(5)

        but_5 = New EngCalc.PictureButton
        but_5.Parent = Pnlkeybrdnew
        but_5.Bounds = New Rectangle(50, 80, 45, 33)
        but_5.ForeColor = Color.Black
        but_5.BackgroundImage = ImList2.Images(6)
        but_5.PressedImage = ImList2p.Images(6)

        but_6 = New EngCalc.PictureButton
        but_6.Parent = Pnlkeybrdnew
        but_6.Bounds = New Rectangle(98, 80, 45, 33)
        but_6.ForeColor = Color.Black
        but_6.BackgroundImage = ImList2.Images(7)
        but_6.PressedImage = ImList2p.Images(7)

        but_7 = New EngCalc.PictureButton
        but_7.Parent = Pnlkeybrdnew
        but_7.Bounds = New Rectangle(2, 38, 45, 33)
        but_7.ForeColor = Color.Black
        but_7.BackgroundImage = ImList2.Images(8)
        but_7.PressedImage = ImList2p.Images(8)

        but_8 = New EngCalc.PictureButton
        but_8.Parent = Pnlkeybrdnew
        but_8.Bounds = New Rectangle(50, 38, 45, 33)
        but_8.ForeColor = Color.Black
        but_8.BackgroundImage = ImList2.Images(9)
        but_8.PressedImage = ImList2p.Images(9)

        but_9 = New EngCalc.PictureButton
        but_9.Parent = Pnlkeybrdnew
        but_9.Bounds = New Rectangle(98, 38, 45, 33)
        but_9.ForeColor = Color.Black
        but_9.BackgroundImage = ImList2.Images(10)
        but_9.PressedImage = ImList2p.Images(10)

        but_pi = New EngCalc.PictureButton
        but_pi.Parent = Pnlkeybrdnew
        but_pi.Bounds = New Rectangle(146, 38, 45, 33)
        but_pi.ForeColor = Color.Black
        but_pi.BackgroundImage = ImList2.Images(12)
        but_pi.PressedImage = ImList2p.Images(12)

        but_e = New EngCalc.PictureButton
        but_e.Parent = Pnlkeybrdnew
        but_e.Bounds = New Rectangle(194, 38, 45, 33)
        but_e.ForeColor = Color.Black
        but_e.BackgroundImage = ImList2.Images(13)
        but_e.PressedImage = ImList2p.Images(13)

        but_clr = New EngCalc.PictureButton
        but_clr.Parent = Pnlkeybrdnew
        but_clr.Bounds = New Rectangle(146, 80, 45, 33)
        but_clr.ForeColor = Color.Black
        but_clr.BackgroundImage = ImList2.Images(14)
        but_clr.PressedImage = ImList2p.Images(14)

        but_uconv = New EngCalc.PictureButton
        but_uconv.Parent = Pnlkeybrdnew
        but_uconv.Bounds = New Rectangle(194, 80, 45, 33)
        but_uconv.ForeColor = Color.Black
        but_uconv.BackgroundImage = ImList2.Images(15)
        but_uconv.PressedImage = ImList2p.Images(15)

        but_bcsp = New EngCalc.PictureButton
        but_bcsp.Parent = Pnlkeybrdnew
        but_bcsp.Bounds = New Rectangle(146, 122, 45, 33)
        but_bcsp.ForeColor = Color.Black
        but_bcsp.BackgroundImage = ImList2.Images(16)
        but_bcsp.PressedImage = ImList2p.Images(16)

        but_c = New EngCalc.PictureButton
        but_c.Parent = Pnlkeybrdnew
        but_c.Bounds = New Rectangle(194, 122, 45, 33)
        but_c.ForeColor = Color.Black
        but_c.BackgroundImage = ImList2.Images(17)
        but_c.PressedImage = ImList2p.Images(17)

        ' In this create path the wide portrait OK key is held in but_ok, with the same bounds and
        ' ImList3 images that the resize path gives butpot_ok.
        but_ok = New EngCalc.PictureButton
        but_ok.Parent = Pnlkeybrdnew
        but_ok.Bounds = New Rectangle(146, 164, 92, 33)
        but_ok.ForeColor = Color.Black
        but_ok.BackgroundImage = ImList3.Images(0)
        but_ok.PressedImage = ImList3.Images(1)

    End Sub

#End Region

End Class

' Shows and lays out an on-screen numeric keypad on Pnlkeybrdnew for editing one of the form's
' value boxes. panel_invoke reads the shared fields txt_input_id and formid_elect to pair a
' txtValues box with a lblValues caption. It writes "caption = value" into Label1 and tboxtitle,
' copies the value into txtCommon, then hides TabControl1 and brings the keypad forward.
' landscape_Panelnokey creates the keypad PictureButtons, and the two resize methods then move
' those same buttons and each replace their own OK button. Each button reads its normal and
' pressed pictures from parallel image lists at the same index.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Each of the four txt_input_id blocks below is a separate If, so at most one of them matches.
    ''' A value outside 1 to 4 changes no caption and no txtCommon, but the keypad is still shown at
    ''' the end. Within a block the caption label depends on formid_elect. A form id with no branch
    ''' leaves Label1 and tboxtitle holding their earlier text, while txtCommon is still updated.
    ''' </summary>
    Public Sub panel_invoke()


        ' Input 1 is txtValues0. Its caption comes from lblValues6 for forms 448, 450 and 446,
        ' from lblValues1 for 449, 456, 457 and 447, from lblValues2 for 451, and from lblValues4
        ' for 444. For example, form 451 with txtValues0 holding "12" gives Label1 and tboxtitle
        ' the text of lblValues2 followed by " = 12".
        If txt_input_id = 1 Then
            ' Len of an empty Text is 0, so an empty box takes the Else branch. That branch writes
            ' the caption ending in a bare " = " and clears txtCommon instead of copying.
            If Len(txtValues0.Text) > 0 Then
                If formid_elect = 448 Then
                    Label1.Text = lblValues6.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues6.Text & " = " & txtValues0.Text
                ElseIf formid_elect = 449 Then
                    Label1.Text = lblValues1.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues1.Text & " = " & txtValues0.Text
                ElseIf formid_elect = 451 Then
                    Label1.Text = lblValues2.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues2.Text & " = " & txtValues0.Text
                ElseIf formid_elect = 450 Then
                    Label1.Text = lblValues6.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues6.Text & " = " & txtValues0.Text
                ElseIf formid_elect = 456 Then
                    Label1.Text = lblValues1.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues1.Text & " = " & txtValues0.Text
                ElseIf formid_elect = 457 Then
                    Label1.Text = lblValues1.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues1.Text & " = " & txtValues0.Text

                ElseIf formid_elect = 444 Then
                    Label1.Text = lblValues4.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues4.Text & " = " & txtValues0.Text
                ElseIf formid_elect = 446 Then
                    Label1.Text = lblValues6.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues6.Text & " = " & txtValues0.Text
                ElseIf formid_elect = 447 Then
                    Label1.Text = lblValues1.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues1.Text & " = " & txtValues0.Text
                End If
                ' txtCommon receives the box's current text for every form id, including ids with
                ' no caption branch, so editing starts from the existing value.
                txtCommon.Text = txtValues0.Text
            Else
                ' The label chosen for each form id matches the non-empty branch, so the caption
                ' reads the same with only the value missing.
                If formid_elect = 448 Then
                    Label1.Text = lblValues6.Text & " = "
                    tboxtitle.Text = lblValues6.Text & " = "

                ElseIf formid_elect = 449 Then
                    Label1.Text = lblValues1.Text & " = "
                    tboxtitle.Text = lblValues1.Text & " = "

                ElseIf formid_elect = 451 Then
                    Label1.Text = lblValues2.Text & " = "
                    tboxtitle.Text = lblValues2.Text & " = "

                ElseIf formid_elect = 450 Then
                    Label1.Text = lblValues6.Text & " = "
                    tboxtitle.Text = lblValues6.Text & " = "

                ElseIf formid_elect = 456 Then
                    Label1.Text = lblValues1.Text & " = "
                    tboxtitle.Text = lblValues1.Text & " = "

                ElseIf formid_elect = 457 Then
                    Label1.Text = lblValues1.Text & " = "
                    tboxtitle.Text = lblValues1.Text & " = "
                ElseIf formid_elect = 444 Then
                    Label1.Text = lblValues4.Text & " = "
                    tboxtitle.Text = lblValues4.Text & " = "
                ElseIf formid_elect = 446 Then
                    Label1.Text = lblValues6.Text & " = "
                    tboxtitle.Text = lblValues6.Text & " = "
                ElseIf formid_elect = 447 Then
                    Label1.Text = lblValues1.Text & " = "
                    tboxtitle.Text = lblValues1.Text & " = "
                End If
                txtCommon.Text = ""
            End If
        End If

        ' Input 2 is txtValues1. For most forms the caption moves one label along from input 1:
        ' lblValues3 for 451, lblValues7 for 450, lblValues2 for 457 and 447, and lblValues5 for
        ' 444. Forms 448, 449, 456 and 446 have no branch here. The nested If/Else chain behaves
        ' like ElseIf, so only the first matching form id runs.
        If txt_input_id = 2 Then
            If Len(txtValues1.Text) > 0 Then
                If formid_elect = 451 Then
                    Label1.Text = lblValues3.Text & " = " & txtValues1.Text
                    tboxtitle.Text = lblValues3.Text & " = " & txtValues1.Text
                Else
                    If formid_elect = 450 Then
                        Label1.Text = lblValues7.Text & " = " & txtValues1.Text
                        tboxtitle.Text = lblValues7.Text & " = " & txtValues1.Text
                    Else
                        If formid_elect = 457 Then
                            Label1.Text = lblValues2.Text & " = " & txtValues1.Text
                            tboxtitle.Text = lblValues2.Text & " = " & txtValues1.Text
                        Else
                            If formid_elect = 444 Then
                                Label1.Text = lblValues5.Text & " = " & txtValues1.Text
                                tboxtitle.Text = lblValues5.Text & " = " & txtValues1.Text
                            Else
                                If formid_elect = 447 Then
                                    Label1.Text = lblValues2.Text & " = " & txtValues1.Text
                                    tboxtitle.Text = lblValues2.Text & " = " & txtValues1.Text
                                End If
                            End If

                        End If
                    End If
                End If
                txtCommon.Text = txtValues1.Text
            Else
                If formid_elect = 451 Then
                    Label1.Text = lblValues3.Text & " = "
                    tboxtitle.Text = lblValues3.Text & " = "
                Else
                    If formid_elect = 450 Then
                        Label1.Text = lblValues7.Text & " = "
                        tboxtitle.Text = lblValues7.Text & " = "
                    Else

                        If formid_elect = 457 Then
                            Label1.Text = lblValues2.Text & " = "
                            tboxtitle.Text = lblValues2.Text & " = "
                        Else
                            If formid_elect = 444 Then
                                Label1.Text = lblValues5.Text & " = "
                                tboxtitle.Text = lblValues5.Text & " = "
                            Else
                                If formid_elect = 447 Then
                                    Label1.Text = lblValues2.Text & " = "
                                    tboxtitle.Text = lblValues2.Text & " = "
                                End If
                            End If

                        End If
                    End If
                End If
                txtCommon.Text = ""
            End If
        End If

        ' Input 3 (txtValues2) has captions only for form 451, which uses lblValues4, and forms
        ' 457 and 447, which both use lblValues3.
        If txt_input_id = 3 Then    'For txtValues2.text
            If Len(txtValues2.Text) > 0 Then

                If formid_elect = 451 Then
                    Label1.Text = lblValues4.Text & " = " & txtValues2.Text
                    tboxtitle.Text = lblValues4.Text & " = " & txtValues2.Text
                Else
                    If formid_elect = 457 Then
                        Label1.Text = lblValues3.Text & " = " & txtValues2.Text
                        tboxtitle.Text = lblValues3.Text & " = " & txtValues2.Text
                    Else
                        If formid_elect = 447 Then
                            Label1.Text = lblValues3.Text & " = " & txtValues2.Text
                            tboxtitle.Text = lblValues3.Text & " = " & txtValues2.Text
                        End If
                    End If
                End If
                txtCommon.Text = txtValues2.Text
            Else
                If formid_elect = 451 Then
                    Label1.Text = lblValues4.Text & " = "
                    tboxtitle.Text = lblValues4.Text & " = "
                Else
                    If formid_elect = 457 Then
                        Label1.Text = lblValues3.Text & " = "
                        tboxtitle.Text = lblValues3.Text & " = "
                    Else
                        If formid_elect = 447 Then
                            Label1.Text = lblValues3.Text & " = "
                            tboxtitle.Text = lblValues3.Text & " = "
                        End If
                    End If
                End If
                txtCommon.Text = ""
            End If
        End If

        ' Input 4 (txtValues3) has a caption only for form 447, taken from lblValues4. For every
        ' other form only txtCommon is set.
        If txt_input_id = 4 Then
            If Len(txtValues3.Text) > 0 Then
                If formid_elect = 447 Then
                    Label1.Text = lblValues4.Text & " = " & txtValues3.Text
                    tboxtitle.Text = lblValues4.Text & " = " & txtValues3.Text
                End If

                txtCommon.Text = txtValues3.Text
            Else
                If formid_elect = 447 Then
                    Label1.Text = lblValues4.Text & " = "
                    tboxtitle.Text = lblValues4.Text & " = "
                End If
                txtCommon.Text = ""
            End If
        End If
        ' This step runs on every call, whatever txt_input_id was: the tab pages are hidden and
        ' the title panel and keypad are shown in their place.
        TabControl1.Visible = False
        pnltitle.Visible = True
        Pnlkeybrdnew.Visible = True
        ' BringToFront puts the keypad at the top of its parent's z-order, so it is drawn over
        ' sibling controls.
        Pnlkeybrdnew.BringToFront()
        ' The keypad is placed at the same point on every call, 34 pixels down at the left edge of
        ' its parent, whatever layout the resize methods last applied to its buttons.
        Pnlkeybrdnew.Top = 34
        Pnlkeybrdnew.Left = 0

    End Sub

    ''' <summary>
    ''' Each call makes new PictureButton instances and reassigns the but_ fields. Setting Parent
    ''' adds each button to Pnlkeybrdnew's Controls. In this file the but_ fields are assigned only
    ''' here, and the resize methods set Bounds on them, so this method is expected to have run
    ''' first.
    ''' </summary>
    Public Sub landscape_Panelnokey()

        ' Buttons are 45 by 33 on a grid whose columns start every 48 pixels (3, 51, 99, 147, 195,
        ' 243) and whose rows start every 32 (29, 61, 93). Digits run but_6 to but_9 on the top
        ' row and but_2 to but_5 in the middle. The bottom row holds but_1, but_0, but_ad and
        ' but_dec.
        but_dec = New PictureButton()
        but_dec.Parent = Pnlkeybrdnew
        but_dec.Bounds = New Rectangle(147, 93, 45, 33)
        but_dec.ForeColor = Color.Black
        ' ImList2 and ImList2p are read at the same index for each button, so the two lists must
        ' hold matching images in the same order. Indexes 0 to 17 are used, so each list needs at
        ' least 18 images.
        but_dec.BackgroundImage = ImList2.Images(0)
        but_dec.PressedImage = ImList2p.Images(0)

        but_ad = New PictureButton()
        but_ad.Parent = Pnlkeybrdnew
        but_ad.Bounds = New Rectangle(99, 93, 45, 33)
        but_ad.ForeColor = Color.Black
        but_ad.BackgroundImage = ImList2.Images(11)
        but_ad.PressedImage = ImList2p.Images(11)

        but_0 = New PictureButton()
        but_0.Parent = Pnlkeybrdnew
        but_0.Bounds = New Rectangle(51, 93, 45, 33)
        but_0.ForeColor = Color.Black
        but_0.BackgroundImage = ImList2.Images(1)
        but_0.PressedImage = ImList2p.Images(1)

        but_1 = New PictureButton()
        but_1.Parent = Pnlkeybrdnew
        but_1.Bounds = New Rectangle(3, 93, 45, 33)
        but_1.ForeColor = Color.Black
        but_1.BackgroundImage = ImList2.Images(2)
        but_1.PressedImage = ImList2p.Images(2)

        but_2 = New PictureButton()
        but_2.Parent = Pnlkeybrdnew
        but_2.Bounds = New Rectangle(3, 61, 45, 33)
        but_2.ForeColor = Color.Black
        but_2.BackgroundImage = ImList2.Images(3)
        but_2.PressedImage = ImList2p.Images(3)

        but_3 = New PictureButton()
        but_3.Parent = Pnlkeybrdnew
        but_3.Bounds = New Rectangle(51, 61, 45, 33)
        but_3.ForeColor = Color.Black
        but_3.BackgroundImage = ImList2.Images(4)
        but_3.PressedImage = ImList2p.Images(4)

        but_4 = New PictureButton()
        but_4.Parent = Pnlkeybrdnew
        but_4.Bounds = New Rectangle(99, 61, 45, 33)
        but_4.ForeColor = Color.Black
        but_4.BackgroundImage = ImList2.Images(5)
        but_4.PressedImage = ImList2p.Images(5)

        but_5 = New PictureButton()
        but_5.Parent = Pnlkeybrdnew
        but_5.Bounds = New Rectangle(147, 61, 45, 33)
        but_5.ForeColor = Color.Black
        but_5.BackgroundImage = ImList2.Images(6)
        but_5.PressedImage = ImList2p.Images(6)

        but_6 = New PictureButton()
        but_6.Parent = Pnlkeybrdnew
        but_6.Bounds = New Rectangle(3, 29, 45, 33)
        but_6.ForeColor = Color.Black
        but_6.BackgroundImage = ImList2.Images(7)
        but_6.PressedImage = ImList2p.Images(7)

        but_7 = New PictureButton()
        but_7.Parent = Pnlkeybrdnew
        but_7.Bounds = New Rectangle(51, 29, 45, 33)
        but_7.ForeColor = Color.Black
        but_7.BackgroundImage = ImList2.Images(8)
        but_7.PressedImage = ImList2p.Images(8)

        but_8 = New PictureButton()
        but_8.Parent = Pnlkeybrdnew
        but_8.Bounds = New Rectangle(99, 29, 45, 33)
        but_8.ForeColor = Color.Black
        but_8.BackgroundImage = ImList2.Images(9)
        but_8.PressedImage = ImList2p.Images(9)

        but_9 = New PictureButton()
        but_9.Parent = Pnlkeybrdnew
        but_9.Bounds = New Rectangle(147, 29, 45, 33)
        but_9.ForeColor = Color.Black
        but_9.BackgroundImage = ImList2.Images(10)
        but_9.PressedImage = ImList2p.Images(10)

        ' The two columns at x 195 and 243 hold the remaining keys, using images 12 to 17, three
        ' rows of two.
        but_pi = New PictureButton()
        but_pi.Parent = Pnlkeybrdnew
        but_pi.Bounds = New Rectangle(195, 29, 45, 33)
        but_pi.ForeColor = Color.Black
        but_pi.BackgroundImage = ImList2.Images(12)
        but_pi.PressedImage = ImList2p.Images(12)

        but_e = New PictureButton()
        but_e.Parent = Pnlkeybrdnew
        but_e.Bounds = New Rectangle(243, 29, 45, 33)
        but_e.ForeColor = Color.Black
        but_e.BackgroundImage = ImList2.Images(13)
        but_e.PressedImage = ImList2p.Images(13)

        but_clr = New PictureButton()
        but_clr.Parent = Pnlkeybrdnew
        but_clr.Bounds = New Rectangle(195, 61, 45, 33)
        but_clr.ForeColor = Color.Black
        but_clr.BackgroundImage = ImList2.Images(14)
        but_clr.PressedImage = ImList2p.Images(14)

        but_uconv = New PictureButton()
        but_uconv.Parent = Pnlkeybrdnew
        but_uconv.Bounds = New Rectangle(243, 61, 45, 33)
        but_uconv.ForeColor = Color.Black
        but_uconv.BackgroundImage = ImList2.Images(15)
        but_uconv.PressedImage = ImList2p.Images(15)

        but_bcsp = New PictureButton()
        but_bcsp.Parent = Pnlkeybrdnew
        but_bcsp.Bounds = New Rectangle(195, 93, 45, 33)
        but_bcsp.ForeColor = Color.Black
        but_bcsp.BackgroundImage = ImList2.Images(16)
        but_bcsp.PressedImage = ImList2p.Images(16)

        but_c = New PictureButton()
        but_c.Parent = Pnlkeybrdnew
        but_c.Bounds = New Rectangle(243, 93, 45, 33)
        but_c.ForeColor = Color.Black
        but_c.BackgroundImage = ImList2.Images(17)
        but_c.PressedImage = ImList2p.Images(17)


        ' but_ok is 26 wide and 97 tall at x 291, so it spans all three rows: from y 29 down to
        ' 126, where the bottom row ends (93 + 33). ImListlanok supplies index 0 as the normal
        ' image and index 1 as the pressed image, so it needs at least two images.
        but_ok = New PictureButton()
        but_ok.Parent = Pnlkeybrdnew
        but_ok.Bounds = New Rectangle(291, 29, 26, 97)
        but_ok.ForeColor = Color.Black
        but_ok.BackgroundImage = ImListlanok.Images(0)
        but_ok.PressedImage = ImListlanok.Images(1)

    End Sub

    ''' <summary>
    ''' Puts the buttons back on the same landscape rectangles used at creation, for example after
    ''' the portrait layout has moved them. but_ok is not touched here; butlan_ok is given the same
    ''' rectangle that but_ok received in landscape_Panelnokey.
    ''' </summary>
    Public Sub landscaperesize_Panelnokey()

        but_dec.Bounds = New Rectangle(147, 93, 45, 33)

        but_ad.Bounds = New Rectangle(99, 93, 45, 33)

        but_0.Bounds = New Rectangle(51, 93, 45, 33)

        but_1.Bounds = New Rectangle(3, 93, 45, 33)

        but_2.Bounds = New Rectangle(3, 61, 45, 33)

        but_3.Bounds = New Rectangle(51, 61, 45, 33)

        but_4.Bounds = New Rectangle(99, 61, 45, 33)

        but_5.Bounds = New Rectangle(147, 61, 45, 33)

        but_6.Bounds = New Rectangle(3, 29, 45, 33)

        but_7.Bounds = New Rectangle(51, 29, 45, 33)

        but_8.Bounds = New Rectangle(99, 29, 45, 33)

        but_9.Bounds = New Rectangle(147, 29, 45, 33)

        but_pi.Bounds = New Rectangle(195, 29, 45, 33)

        but_e.Bounds = New Rectangle(243, 29, 45, 33)

        but_clr.Bounds = New Rectangle(195, 61, 45, 33)

        but_uconv.Bounds = New Rectangle(243, 61, 45, 33)


        but_bcsp.Bounds = New Rectangle(195, 93, 45, 33)

        but_c.Bounds = New Rectangle(243, 93, 45, 33)

        ' A new butlan_ok is created and added to Pnlkeybrdnew on each call. Any button made by an
        ' earlier call is disposed first, which takes it out of the panel's Controls.
        If butlan_ok IsNot Nothing Then butlan_ok.Dispose()
        butlan_ok = New PictureButton()
        butlan_ok.Parent = Pnlkeybrdnew
        ' The 26 by 97 rectangle at x 291 covers the three landscape rows, from y 29 to 126.
        butlan_ok.Bounds = New Rectangle(291, 29, 26, 97)
        butlan_ok.ForeColor = Color.Black
        butlan_ok.BackgroundImage = ImListlanok.Images(0)
        butlan_ok.PressedImage = ImListlanok.Images(1)

    End Sub

    ''' <summary>
    ''' The portrait grid is narrower, with five columns starting every 48 pixels (2, 50, 98, 146,
    ''' 194). It has four rows starting every 42 pixels (38, 80, 122, 164), leaving 9 pixels between
    ''' rows. Digits read 7 8 9 on top, then 4 5 6, then 1 2 3, with 0, but_ad and but_dec on the
    ''' bottom row. Like the landscape resize, this method moves the existing but_ fields and does
    ''' not create them.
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

        ' The remaining keys fill the columns at x 146 and 194 on the first three rows. The fourth
        ' row of those two columns is left for the OK button.
        but_pi.Bounds = New Rectangle(146, 38, 45, 33)

        but_e.Bounds = New Rectangle(194, 38, 45, 33)

        but_clr.Bounds = New Rectangle(146, 80, 45, 33)

        but_uconv.Bounds = New Rectangle(194, 80, 45, 33)

        but_bcsp.Bounds = New Rectangle(146, 122, 45, 33)

        but_c.Bounds = New Rectangle(194, 122, 45, 33)


        ' A new butpot_ok is created and added to Pnlkeybrdnew on each call. An earlier instance
        ' is disposed first, which takes it out of the panel.
        If butpot_ok IsNot Nothing Then butpot_ok.Dispose()
        butpot_ok = New PictureButton()
        butpot_ok.Parent = Pnlkeybrdnew
        ' A width of 92 lets the OK button cover both right-hand columns, from x 146 to 238, one
        ' pixel short of where the x 194 column ends (194 + 45 = 239). ImList3 index 0 is the
        ' normal image and index 1 the pressed one.
        butpot_ok.Bounds = New Rectangle(146, 164, 92, 33)
        butpot_ok.ForeColor = Color.Black
        butpot_ok.BackgroundImage = ImList3.Images(0)
        butpot_ok.PressedImage = ImList3.Images(1)

    End Sub

End Class

' Builds a calculator-style keypad of PictureButton controls inside Pnlkeybrdnew in three shapes
' (landscape, portrait and square) and moves the keys when the landscape or portrait shape is
' re-laid out. The creation methods assign new buttons to shared form fields, and the resize
' methods only change the Bounds of those fields. A creation method must therefore run first, or
' the resize methods hit a null field. The OK key is the exception: the resize methods build their
' own butlan_ok or butpot_ok instead of moving But_ok. Auto1_initialization separately constructs
' the tab, scroll, panel, text box and label controls for an input page and an output page.
Imports System.windows
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the 18 keys for the landscape shape on a six-column, three-row grid of 45x33
    ''' buttons. Columns sit at x = 3 + 48·k (3, 51 … 243) and rows at y = 29, 61, 93. The top row
    ''' reads 6 7 8 9 pi e, the middle row 2 3 4 5 clr uconv, and the bottom row 1 0 ad dec bcsp c.
    ''' Each call replaces every field with a fresh button. Nothing here disposes or detaches
    ''' buttons left from an earlier call.
    ''' </summary>
    Public Sub landscape_Panelnokey()

        ' Normal and pressed images come from ImList2 and ImList2p at the same index. Index 0 is
        ' dec, indices 1 to 10 are the digits 0 to 9, and 11 to 17 are ad, pi, e, clr, uconv, bcsp
        ' and c. Setting Parent is what adds each button to Pnlkeybrdnew's control collection.
        But_dec = New PictureButton
        But_dec.Parent = Pnlkeybrdnew
        But_dec.Bounds = New Rectangle(147, 93, 45, 33)
        But_dec.ForeColor = Color.Black
        But_dec.BackgroundImage = ImList2.Images(0)
        But_dec.PressedImage = ImList2p.Images(0)
        ' ad sits between 0 and dec on the bottom row, yet its image index is 11, after the
        ' digits, not its position in the row.
        But_ad = New PictureButton
        But_ad.Parent = Pnlkeybrdnew
        But_ad.Bounds = New Rectangle(99, 93, 45, 33)
        But_ad.ForeColor = Color.Black
        But_ad.BackgroundImage = ImList2.Images(11)
        But_ad.PressedImage = ImList2p.Images(11)
        ' Digit n uses image index n + 1. For example, 0 uses index 1 and 9 uses index 10, because
        ' index 0 is taken by dec.
        But_0 = New PictureButton()
        But_0.Parent = Pnlkeybrdnew
        But_0.Bounds = New Rectangle(51, 93, 45, 33)
        But_0.ForeColor = Color.Black
        But_0.BackgroundImage = ImList2.Images(1)
        But_0.PressedImage = ImList2p.Images(1)
        But_1 = New PictureButton()
        But_1.Parent = Pnlkeybrdnew
        But_1.Bounds = New Rectangle(3, 93, 45, 33)
        But_1.ForeColor = Color.Black
        But_1.BackgroundImage = ImList2.Images(2)
        But_1.PressedImage = ImList2p.Images(2)
        ' The digits in the middle row are ordered 2 3 4 5 from left to right, so the bottom-left
        ' key is 1 and the key above it is 2.
        But_2 = New PictureButton
        But_2.Parent = Pnlkeybrdnew
        But_2.Bounds = New Rectangle(3, 61, 45, 33)
        But_2.ForeColor = Color.Black
        But_2.BackgroundImage = ImList2.Images(3)
        But_2.PressedImage = ImList2p.Images(3)
        But_3 = New PictureButton
        But_3.Parent = Pnlkeybrdnew
        But_3.Bounds = New Rectangle(51, 61, 45, 33)
        But_3.ForeColor = Color.Black
        But_3.BackgroundImage = ImList2.Images(4)
        But_3.PressedImage = ImList2p.Images(4)
        But_4 = New PictureButton
        But_4.Parent = Pnlkeybrdnew
        But_4.Bounds = New Rectangle(99, 61, 45, 33)
        But_4.ForeColor = Color.Black
        But_4.BackgroundImage = ImList2.Images(5)
        But_4.PressedImage = ImList2p.Images(5)
        But_5 = New PictureButton
        But_5.Parent = Pnlkeybrdnew
        But_5.Bounds = New Rectangle(147, 61, 45, 33)
        But_5.ForeColor = Color.Black
        But_5.BackgroundImage = ImList2.Images(6)
        But_5.PressedImage = ImList2p.Images(6)
        ' The top row starts at y = 29, 32 pixels above the middle row.
        But_6 = New PictureButton
        But_6.Parent = Pnlkeybrdnew
        But_6.Bounds = New Rectangle(3, 29, 45, 33)
        But_6.ForeColor = Color.Black
        But_6.BackgroundImage = ImList2.Images(7)
        But_6.PressedImage = ImList2p.Images(7)
        But_7 = New PictureButton
        But_7.Parent = Pnlkeybrdnew
        But_7.Bounds = New Rectangle(51, 29, 45, 33)
        But_7.ForeColor = Color.Black
        But_7.BackgroundImage = ImList2.Images(8)
        But_7.PressedImage = ImList2p.Images(8)
        But_8 = New PictureButton
        But_8.Parent = Pnlkeybrdnew
        But_8.Bounds = New Rectangle(99, 29, 45, 33)
        But_8.ForeColor = Color.Black
        But_8.BackgroundImage = ImList2.Images(9)
        But_8.PressedImage = ImList2p.Images(9)
        But_9 = New PictureButton
        But_9.Parent = Pnlkeybrdnew
        But_9.Bounds = New Rectangle(147, 29, 45, 33)
        But_9.ForeColor = Color.Black
        But_9.BackgroundImage = ImList2.Images(10)
        But_9.PressedImage = ImList2p.Images(10)
        ' pi and e take the fifth and sixth columns (x = 195 and 243) of the top row. clr and
        ' uconv fill those columns in the middle row, and bcsp and c fill them in the bottom row.
        But_pi = New PictureButton
        But_pi.Parent = Pnlkeybrdnew
        But_pi.Bounds = New Rectangle(195, 29, 45, 33)
        But_pi.ForeColor = Color.Black
        But_pi.BackgroundImage = ImList2.Images(12)
        But_pi.PressedImage = ImList2p.Images(12)
        But_e = New PictureButton
        But_e.Parent = Pnlkeybrdnew
        But_e.Bounds = New Rectangle(243, 29, 45, 33)
        But_e.ForeColor = Color.Black
        But_e.BackgroundImage = ImList2.Images(13)
        But_e.PressedImage = ImList2p.Images(13)
        But_clr = New PictureButton
        But_clr.Parent = Pnlkeybrdnew
        But_clr.Bounds = New Rectangle(195, 61, 45, 33)
        But_clr.ForeColor = Color.Black
        But_clr.BackgroundImage = ImList2.Images(14)
        But_clr.PressedImage = ImList2p.Images(14)
        But_uconv = New PictureButton
        But_uconv.Parent = Pnlkeybrdnew
        But_uconv.Bounds = New Rectangle(243, 61, 45, 33)
        But_uconv.ForeColor = Color.Black
        But_uconv.BackgroundImage = ImList2.Images(15)
        But_uconv.PressedImage = ImList2p.Images(15)
        But_bcsp = New PictureButton
        But_bcsp.Parent = Pnlkeybrdnew
        But_bcsp.Bounds = New Rectangle(195, 93, 45, 33)
        But_bcsp.ForeColor = Color.Black
        But_bcsp.BackgroundImage = ImList2.Images(16)
        But_bcsp.PressedImage = ImList2p.Images(16)
        But_c = New PictureButton
        But_c.Parent = Pnlkeybrdnew
        But_c.Bounds = New Rectangle(243, 93, 45, 33)
        But_c.ForeColor = Color.Black
        But_c.BackgroundImage = ImList2.Images(17)
        But_c.PressedImage = ImList2p.Images(17)
        ' The OK key is a tall single column at x = 291. It is 26 wide and 97 high, so it spans y
        ' 29 to 126, the same as the three rows (29 to 93 + 33). Its two images come from
        ' ImListlanok at indices 0 and 1, not from ImList2.
        But_ok = New PictureButton
        But_ok.Parent = Pnlkeybrdnew
        But_ok.Bounds = New Rectangle(291, 29, 26, 97)
        But_ok.ForeColor = Color.Black
        But_ok.BackgroundImage = ImListlanok.Images(0)
        But_ok.PressedImage = ImListlanok.Images(1)
    End Sub
    ''' <summary>
    ''' Moves the existing landscape keys back to the grid used by landscape_Panelnokey. It creates
    ''' no keys apart from OK, so it needs one of the creation methods to have filled the But_
    ''' fields already.
    ''' </summary>
    Public Sub landscaperesize_Panelnokey()

        ' These rectangles must stay identical to those in landscape_Panelnokey, or the keys will
        ' shift when this method runs.
        But_dec.Bounds = New Rectangle(147, 93, 45, 33)
        But_ad.Bounds = New Rectangle(99, 93, 45, 33)
        But_0.Bounds = New Rectangle(51, 93, 45, 33)
        But_1.Bounds = New Rectangle(3, 93, 45, 33)
        But_2.Bounds = New Rectangle(3, 61, 45, 33)
        But_3.Bounds = New Rectangle(51, 61, 45, 33)
        But_4.Bounds = New Rectangle(99, 61, 45, 33)
        But_5.Bounds = New Rectangle(147, 61, 45, 33)
        But_6.Bounds = New Rectangle(3, 29, 45, 33)
        But_7.Bounds = New Rectangle(51, 29, 45, 33)
        But_8.Bounds = New Rectangle(99, 29, 45, 33)
        But_9.Bounds = New Rectangle(147, 29, 45, 33)
        But_pi.Bounds = New Rectangle(195, 29, 45, 33)
        But_e.Bounds = New Rectangle(243, 29, 45, 33)
        But_clr.Bounds = New Rectangle(195, 61, 45, 33)
        But_uconv.Bounds = New Rectangle(243, 61, 45, 33)
        But_bcsp.Bounds = New Rectangle(195, 93, 45, 33)
        But_c.Bounds = New Rectangle(243, 93, 45, 33)
        ' But_ok is not moved here. A new butlan_ok is created on every call with the landscape OK
        ' geometry and images. Any butlan_ok from an earlier call is disposed first.
        If butlan_ok IsNot Nothing Then butlan_ok.Dispose()
        butlan_ok = New PictureButton
        butlan_ok.Parent = Pnlkeybrdnew
        butlan_ok.Bounds = New Rectangle(291, 29, 26, 97)
        butlan_ok.ForeColor = Color.Black
        butlan_ok.BackgroundImage = ImListlanok.Images(0)
        butlan_ok.PressedImage = ImListlanok.Images(1)
    End Sub
    ''' <summary>
    ''' Moves the existing keys onto the portrait grid: columns at x = 2 + 48·k (2, 50, 98, 146,
    ''' 194) and rows at y = 38 + 42·k (38, 80, 122, 164). The digits form a 3x3 phone-style block
    ''' with 7 8 9 on top. 0, ad and dec sit on the bottom row under 1 2 3. The same precondition as
    ''' the landscape resize applies: the But_ fields must already hold buttons.
    ''' </summary>
    Public Sub Potraitresize_Panelnokey()

        ' Unlike the landscape layout, the bottom-left key here is 0 and the row above starts with
        ' 1. Both must match Potrait_Panelnokey so the two portrait paths agree.
        But_dec.Bounds = New Rectangle(98, 164, 45, 33)
        But_ad.Bounds = New Rectangle(50, 164, 45, 33)
        But_0.Bounds = New Rectangle(2, 164, 45, 33)
        But_1.Bounds = New Rectangle(2, 122, 45, 33)
        But_2.Bounds = New Rectangle(50, 122, 45, 33)
        But_3.Bounds = New Rectangle(98, 122, 45, 33)
        But_4.Bounds = New Rectangle(2, 80, 45, 33)
        But_5.Bounds = New Rectangle(50, 80, 45, 33)
        But_6.Bounds = New Rectangle(98, 80, 45, 33)
        But_7.Bounds = New Rectangle(2, 38, 45, 33)
        But_8.Bounds = New Rectangle(50, 38, 45, 33)
        But_9.Bounds = New Rectangle(98, 38, 45, 33)
        But_pi.Bounds = New Rectangle(146, 38, 45, 33)
        But_e.Bounds = New Rectangle(194, 38, 45, 33)
        But_clr.Bounds = New Rectangle(146, 80, 45, 33)
        But_uconv.Bounds = New Rectangle(194, 80, 45, 33)
        But_bcsp.Bounds = New Rectangle(146, 122, 45, 33)
        But_c.Bounds = New Rectangle(194, 122, 45, 33)
        ' Like butlan_ok in the landscape resize, butpot_ok is rebuilt on each call. Disposing the
        ' previous instance first means repeated resizes leave only one of these OK buttons on the
        ' panel.
        If butpot_ok IsNot Nothing Then butpot_ok.Dispose()
        butpot_ok = New PictureButton
        butpot_ok.Parent = Pnlkeybrdnew
        ' The portrait OK key is two columns wide: x 146 plus width 92 reaches 238, close to the
        ' right edge of the c key at 194 + 45 = 239. Its images come from ImList3 indices 0 and 1.
        butpot_ok.Bounds = New Rectangle(146, 164, 92, 33)
        butpot_ok.ForeColor = Color.Black
        butpot_ok.BackgroundImage = ImList3.Images(0)
        butpot_ok.PressedImage = ImList3.Images(1)
    End Sub
    ''' <summary>
    ''' Creates the 18 keys directly in portrait positions, with the same geometry as
    ''' Potraitresize_Panelnokey. The image indices are the same as in the landscape creator, so
    ''' only the Bounds differ between the two. Buttons from an earlier call are not disposed here.
    ''' </summary>
    Public Sub Potrait_Panelnokey()

        ' dec is at column x = 98 of the bottom row, to the right of ad at 50 and 0 at 2.
        But_dec = New PictureButton
        But_dec.Parent = Pnlkeybrdnew
        But_dec.Bounds = New Rectangle(98, 164, 45, 33)
        But_dec.ForeColor = Color.Black
        But_dec.BackgroundImage = ImList2.Images(0)
        But_dec.PressedImage = ImList2p.Images(0)
        But_ad = New PictureButton
        But_ad.Parent = Pnlkeybrdnew
        But_ad.Bounds = New Rectangle(50, 164, 45, 33)
        But_ad.ForeColor = Color.Black
        But_ad.BackgroundImage = ImList2.Images(11)
        But_ad.PressedImage = ImList2p.Images(11)
        But_0 = New PictureButton()
        But_0.Parent = Pnlkeybrdnew
        But_0.Bounds = New Rectangle(2, 164, 45, 33)
        But_0.ForeColor = Color.Black
        But_0.BackgroundImage = ImList2.Images(1)
        But_0.PressedImage = ImList2p.Images(1)
        But_1 = New PictureButton()
        But_1.Parent = Pnlkeybrdnew
        But_1.Bounds = New Rectangle(2, 122, 45, 33)
        But_1.ForeColor = Color.Black
        But_1.BackgroundImage = ImList2.Images(2)
        But_1.PressedImage = ImList2p.Images(2)
        But_2 = New PictureButton
        But_2.Parent = Pnlkeybrdnew
        But_2.Bounds = New Rectangle(50, 122, 45, 33)
        But_2.ForeColor = Color.Black
        But_2.BackgroundImage = ImList2.Images(3)
        But_2.PressedImage = ImList2p.Images(3)
        But_3 = New PictureButton
        But_3.Parent = Pnlkeybrdnew
        But_3.Bounds = New Rectangle(98, 122, 45, 33)
        But_3.ForeColor = Color.Black
        But_3.BackgroundImage = ImList2.Images(4)
        But_3.PressedImage = ImList2p.Images(4)
        But_4 = New PictureButton
        But_4.Parent = Pnlkeybrdnew
        But_4.Bounds = New Rectangle(2, 80, 45, 33)
        But_4.ForeColor = Color.Black
        But_4.BackgroundImage = ImList2.Images(5)
        But_4.PressedImage = ImList2p.Images(5)
        But_5 = New PictureButton
        But_5.Parent = Pnlkeybrdnew
        But_5.Bounds = New Rectangle(50, 80, 45, 33)
        But_5.ForeColor = Color.Black
        But_5.BackgroundImage = ImList2.Images(6)
        But_5.PressedImage = ImList2p.Images(6)
        But_6 = New PictureButton
        But_6.Parent = Pnlkeybrdnew
        But_6.Bounds = New Rectangle(98, 80, 45, 33)
        But_6.ForeColor = Color.Black
        But_6.BackgroundImage = ImList2.Images(7)
        But_6.PressedImage = ImList2p.Images(7)
        But_7 = New PictureButton
        But_7.Parent = Pnlkeybrdnew
        But_7.Bounds = New Rectangle(2, 38, 45, 33)
        But_7.ForeColor = Color.Black
        But_7.BackgroundImage = ImList2.Images(8)
        But_7.PressedImage = ImList2p.Images(8)
        But_8 = New PictureButton
        But_8.Parent = Pnlkeybrdnew
        But_8.Bounds = New Rectangle(50, 38, 45, 33)
        But_8.ForeColor = Color.Black
        But_8.BackgroundImage = ImList2.Images(9)
        But_8.PressedImage = ImList2p.Images(9)
        But_9 = New PictureButton
        But_9.Parent = Pnlkeybrdnew
        But_9.Bounds = New Rectangle(98, 38, 45, 33)
        But_9.ForeColor = Color.Black
        But_9.BackgroundImage = ImList2.Images(10)
        But_9.PressedImage = ImList2p.Images(10)
        ' pi and e start the two extra columns at x = 146 and 194 of the top row, next to 7 8 9.
        But_pi = New PictureButton
        But_pi.Parent = Pnlkeybrdnew
        But_pi.Bounds = New Rectangle(146, 38, 45, 33)
        But_pi.ForeColor = Color.Black
        But_pi.BackgroundImage = ImList2.Images(12)
        But_pi.PressedImage = ImList2p.Images(12)
        But_e = New PictureButton
        But_e.Parent = Pnlkeybrdnew
        But_e.Bounds = New Rectangle(194, 38, 45, 33)
        But_e.ForeColor = Color.Black
        But_e.BackgroundImage = ImList2.Images(13)
        But_e.PressedImage = ImList2p.Images(13)
        But_clr = New PictureButton
        But_clr.Parent = Pnlkeybrdnew
        But_clr.Bounds = New Rectangle(146, 80, 45, 33)
        But_clr.ForeColor = Color.Black
        But_clr.BackgroundImage = ImList2.Images(14)
        But_clr.PressedImage = ImList2p.Images(14)
        But_uconv = New PictureButton
        But_uconv.Parent = Pnlkeybrdnew
        But_uconv.Bounds = New Rectangle(194, 80, 45, 33)
        But_uconv.ForeColor = Color.Black
        But_uconv.BackgroundImage = ImList2.Images(15)
        But_uconv.PressedImage = ImList2p.Images(15)
        But_bcsp = New PictureButton
        But_bcsp.Parent = Pnlkeybrdnew
        But_bcsp.Bounds = New Rectangle(146, 122, 45, 33)
        But_bcsp.ForeColor = Color.Black
        But_bcsp.BackgroundImage = ImList2.Images(16)
        But_bcsp.PressedImage = ImList2p.Images(16)
        But_c = New PictureButton
        But_c.Parent = Pnlkeybrdnew
        But_c.Bounds = New Rectangle(194, 122, 45, 33)
        But_c.ForeColor = Color.Black
        But_c.BackgroundImage = ImList2.Images(17)
        But_c.PressedImage = ImList2p.Images(17)
        ' This But_ok uses the same wide two-column rectangle and ImList3 images as butpot_ok in
        ' the portrait resize.
        But_ok = New PictureButton
        But_ok.Parent = Pnlkeybrdnew
        But_ok.Bounds = New Rectangle(146, 164, 92, 33)
        But_ok.ForeColor = Color.Black
        But_ok.BackgroundImage = ImList3.Images(0)
        But_ok.PressedImage = ImList3.Images(1)
    End Sub
    ''' <summary>
    ''' Creates the keys for the square shape with smaller 45x23 buttons. Columns sit at x = 0 +
    ''' 44·k (0 to 176) and rows at y = 32 + 24·k (32, 56, 80, 104), in the same arrangement as the
    ''' portrait layout. No resize method exists for this shape here.
    ''' </summary>
    Public Sub sqare_Panelnokey()

        ' The square images come from one list, ImListsq, in pairs: normal at 2·i and pressed at
        ' 2·i + 1. Here i is the key's ImList2 index from the other layouts. For example, dec (i =
        ' 0) uses 0 and 1, digit 5 (i = 6) uses 12 and 13, and c (i = 17) uses 34 and 35.
        But_dec = New PictureButton
        But_dec.Parent = Pnlkeybrdnew
        But_dec.Bounds = New Rectangle(88, 104, 45, 23)
        But_dec.ForeColor = Color.Black
        But_dec.BackgroundImage = ImListsq.Images(0)
        But_dec.PressedImage = ImListsq.Images(1)
        But_ad = New PictureButton
        But_ad.Parent = Pnlkeybrdnew
        But_ad.Bounds = New Rectangle(44, 104, 45, 23)
        But_ad.ForeColor = Color.Black
        ' ad is i = 11 in the other layouts, so its pair is 22 and 23.
        But_ad.BackgroundImage = ImListsq.Images(22)
        But_ad.PressedImage = ImListsq.Images(23)
        But_0 = New PictureButton()
        But_0.Parent = Pnlkeybrdnew
        But_0.Bounds = New Rectangle(0, 104, 45, 23)
        But_0.ForeColor = Color.Black
        But_0.BackgroundImage = ImListsq.Images(2)
        But_0.PressedImage = ImListsq.Images(3)
        But_1 = New PictureButton()
        But_1.Parent = Pnlkeybrdnew
        But_1.Bounds = New Rectangle(0, 80, 45, 23)
        But_1.ForeColor = Color.Black
        But_1.BackgroundImage = ImListsq.Images(4)
        But_1.PressedImage = ImListsq.Images(5)
        But_2 = New PictureButton
        But_2.Parent = Pnlkeybrdnew
        But_2.Bounds = New Rectangle(44, 80, 45, 23)
        But_2.ForeColor = Color.Black
        But_2.BackgroundImage = ImListsq.Images(6)
        But_2.PressedImage = ImListsq.Images(7)
        But_3 = New PictureButton
        But_3.Parent = Pnlkeybrdnew
        But_3.Bounds = New Rectangle(88, 80, 45, 23)
        But_3.ForeColor = Color.Black
        But_3.BackgroundImage = ImListsq.Images(8)
        But_3.PressedImage = ImListsq.Images(9)
        But_4 = New PictureButton
        But_4.Parent = Pnlkeybrdnew
        But_4.Bounds = New Rectangle(0, 56, 45, 23)
        But_4.ForeColor = Color.Black
        But_4.BackgroundImage = ImListsq.Images(10)
        But_4.PressedImage = ImListsq.Images(11)
        But_5 = New PictureButton
        But_5.Parent = Pnlkeybrdnew
        But_5.Bounds = New Rectangle(44, 56, 45, 23)
        But_5.ForeColor = Color.Black
        But_5.BackgroundImage = ImListsq.Images(12)
        But_5.PressedImage = ImListsq.Images(13)
        But_6 = New PictureButton
        But_6.Parent = Pnlkeybrdnew
        But_6.Bounds = New Rectangle(88, 56, 45, 23)
        But_6.ForeColor = Color.Black
        But_6.BackgroundImage = ImListsq.Images(14)
        But_6.PressedImage = ImListsq.Images(15)
        But_7 = New PictureButton
        But_7.Parent = Pnlkeybrdnew
        But_7.Bounds = New Rectangle(0, 32, 45, 23)
        But_7.ForeColor = Color.Black
        But_7.BackgroundImage = ImListsq.Images(16)
        But_7.PressedImage = ImListsq.Images(17)
        But_8 = New PictureButton
        But_8.Parent = Pnlkeybrdnew
        But_8.Bounds = New Rectangle(44, 32, 45, 23)
        But_8.ForeColor = Color.Black
        But_8.BackgroundImage = ImListsq.Images(18)
        But_8.PressedImage = ImListsq.Images(19)
        But_9 = New PictureButton
        But_9.Parent = Pnlkeybrdnew
        But_9.Bounds = New Rectangle(88, 32, 45, 23)
        But_9.ForeColor = Color.Black
        But_9.BackgroundImage = ImListsq.Images(20)
        But_9.PressedImage = ImListsq.Images(21)
        ' pi (i = 12) takes 24 and 25, and e (i = 13), next, takes 26 and 27.
        But_pi = New PictureButton
        But_pi.Parent = Pnlkeybrdnew
        But_pi.Bounds = New Rectangle(132, 32, 45, 23)
        But_pi.ForeColor = Color.Black
        But_pi.BackgroundImage = ImListsq.Images(24)
        But_pi.PressedImage = ImListsq.Images(25)
        But_e = New PictureButton
        But_e.Parent = Pnlkeybrdnew
        But_e.Bounds = New Rectangle(176, 32, 45, 23)
        But_e.ForeColor = Color.Black
        But_e.BackgroundImage = ImListsq.Images(26)
        But_e.PressedImage = ImListsq.Images(27)
        But_clr = New PictureButton
        But_clr.Parent = Pnlkeybrdnew
        But_clr.Bounds = New Rectangle(132, 56, 45, 23)
        But_clr.ForeColor = Color.Black
        But_clr.BackgroundImage = ImListsq.Images(28)
        But_clr.PressedImage = ImListsq.Images(29)
        But_uconv = New PictureButton
        But_uconv.Parent = Pnlkeybrdnew
        But_uconv.Bounds = New Rectangle(176, 56, 45, 23)
        But_uconv.ForeColor = Color.Black
        But_uconv.BackgroundImage = ImListsq.Images(30)
        But_uconv.PressedImage = ImListsq.Images(31)
        But_bcsp = New PictureButton
        But_bcsp.Parent = Pnlkeybrdnew
        But_bcsp.Bounds = New Rectangle(132, 80, 45, 23)
        But_bcsp.ForeColor = Color.Black
        But_bcsp.BackgroundImage = ImListsq.Images(32)
        But_bcsp.PressedImage = ImListsq.Images(33)
        But_c = New PictureButton
        But_c.Parent = Pnlkeybrdnew
        But_c.Bounds = New Rectangle(176, 80, 45, 23)
        But_c.ForeColor = Color.Black
        But_c.BackgroundImage = ImListsq.Images(34)
        But_c.PressedImage = ImListsq.Images(35)
        ' The square OK key spans the last two columns of the bottom row: x 132 plus width 89
        ' reaches 221, which equals 176 + 45, the right edge of c. Its images come from its own
        ' list, ImListsqok, at indices 0 and 1.
        But_ok = New PictureButton
        But_ok.Parent = Pnlkeybrdnew
        But_ok.Bounds = New Rectangle(132, 104, 89, 23)
        But_ok.ForeColor = Color.Black
        But_ok.BackgroundImage = ImListsqok.Images(0)
        But_ok.PressedImage = ImListsqok.Images(1)
    End Sub

    ''' <summary>
    ''' Constructs the controls for two tab pages. TabPage1 holds a scroll bar, an input panel and a
    ''' scrolling panel with value boxes and labels. TabPage2 holds the matching output set. Each
    ''' control is only constructed: none is given a parent, bounds, text or tab order here, and
    ''' none is added to TabControl1 or the form.
    ''' </summary>
    Public Sub Auto1_initialization()

        'INITIALIZING THE CONTROLS ON THE FORM
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.Paneliput = New System.Windows.Forms.Panel()
        ' Label1 is built as a TextBox, not a Label, so code that uses it gets TextBox members and
        ' behaviour.
        Me.Label1 = New System.Windows.Forms.TextBox()
        Me.Panelscroll1 = New System.Windows.Forms.Panel()
        Me.txtValues2 = New System.Windows.Forms.TextBox()
        Me.lblValues3 = New System.Windows.Forms.Label()
        Me.lblValues2 = New System.Windows.Forms.Label()
        Me.lblValues1 = New System.Windows.Forms.Label()
        Me.txtValues1 = New System.Windows.Forms.TextBox()
        Me.txtValues0 = New System.Windows.Forms.TextBox()
        ' The output page repeats the input structure: a scroll bar, an outer panel, a title box
        ' and a scrolling panel of value boxes.
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar()
        Me.Paneloput = New System.Windows.Forms.Panel()
        ' lblTitle is also a TextBox despite its prefix, matching Label1 on the input page.
        Me.lblTitle = New System.Windows.Forms.TextBox()
        Me.Panelscroll2 = New System.Windows.Forms.Panel()
        Me.txtValOP2 = New System.Windows.Forms.TextBox()
        Me.txtValOP1 = New System.Windows.Forms.TextBox()
        Me.lblValO2 = New System.Windows.Forms.Label()
        Me.txtValOP3 = New System.Windows.Forms.TextBox()
        Me.txtValOP0 = New System.Windows.Forms.TextBox()
        Me.lblValO1 = New System.Windows.Forms.Label()


    End Sub


End Class

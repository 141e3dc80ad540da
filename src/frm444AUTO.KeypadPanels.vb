' Holds a keypad form's helpers: a solver that fills the missing one of three text boxes from the
' other two under the relation first = third × second, a menu handler that picks a routine by
' GlVal, close and scroll handlers, and routines that build or move an on-screen PictureButton
' keypad inside Pnlkeybrdnew for landscape or portrait. The builder routines create each key and
' attach it to the panel. The resize routines only move keys that already exist, so a builder must
' run before either of them. Parsed inputs go through the shared fields Iput1, Iput2 and Iput3,
' and results are written back through Ans_Format_function.
Partial Public Class frm444AUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs exactly two of the three boxes to hold numeric text. It computes the third from the
    ''' relation txtValues1 = txtValues3 × txtValues2 and writes it into the empty box. Any other
    ''' count of inputs only shows a message and changes nothing.
    ''' </summary>
    Private Sub funcSolve2()
        ' With three inputs the system is over-determined, so the user is asked to clear and
        ' re-enter. Style 64 is the information icon.
        If (IsNumeric(Me.txtValues1.Text) And IsNumeric(Me.txtValues2.Text) And IsNumeric(Me.txtValues3.Text)) Then
            MsgBox("You need only two inputs, please press clear and enter only two inputs", 64, "EngCalc - CYVELOR Tech")
        ElseIf ((Not IsNumeric(Me.txtValues1.Text)) And (Not IsNumeric(Me.txtValues2.Text)) And (Not IsNumeric(Me.txtValues3.Text))) Then
            MsgBox("You need atleast two inputs", 64, "EngCalc - CYVELOR Tech")
        ElseIf (IsNumeric(Me.txtValues1.Text) And (Not IsNumeric(Me.txtValues2.Text)) And (Not IsNumeric(Me.txtValues3.Text))) Then
            MsgBox("You need atleast two inputs", 64, "EngCalc - CYVELOR Tech")
        ElseIf (Not IsNumeric(Me.txtValues1.Text)) And (IsNumeric(Me.txtValues2.Text)) And (Not IsNumeric(Me.txtValues3.Text)) Then
            MsgBox("You need atleast two inputs", 64, "EngCalc - CYVELOR Tech")
        ElseIf (Not IsNumeric(Me.txtValues1.Text)) And (Not IsNumeric(Me.txtValues2.Text)) And (IsNumeric(Me.txtValues3.Text)) Then
            MsgBox("You need atleast two inputs", 64, "EngCalc - CYVELOR Tech")
        Else
            ' IsNumeric tests the raw text while CDbl parses the trimmed text. Each numeric box is
            ' copied into its Iput field before any branch reads it.
            If IsNumeric(Me.txtValues1.Text) Then
                Iput1 = CDbl(Trim(Me.txtValues1.Text))
            End If
            If IsNumeric(Me.txtValues2.Text) Then
                Iput2 = CDbl(Trim(Me.txtValues2.Text))
            End If
            If IsNumeric(Me.txtValues3.Text) Then
                Iput3 = CDbl(Trim(Me.txtValues3.Text))
            End If
            ' Exactly two boxes are numeric here, so exactly one branch runs. A zero divisor is
            ' not guarded, so Double division gives Infinity or NaN, and that is what gets
            ' formatted.
            If (IsNumeric(Me.txtValues1.Text) And IsNumeric(Me.txtValues2.Text)) Then
                ' Example: box 1 = 10 and box 2 = 4 give box 3 = 10 / 4 = 2.5.
                Iput3 = Iput1 / Iput2
                Me.txtValues3.Text = Ans_Format_function(CStr(Iput3))
            ElseIf (IsNumeric(Me.txtValues1.Text) And IsNumeric(Me.txtValues3.Text)) Then
                ' Example: box 1 = 10 and box 3 = 2.5 give box 2 = 10 / 2.5 = 4.
                Iput2 = Iput1 / Iput3
                Me.txtValues2.Text = Ans_Format_function(CStr(Iput2))
            ElseIf (IsNumeric(Me.txtValues2.Text) And IsNumeric(Me.txtValues3.Text)) Then
                ' Example: box 2 = 4 and box 3 = 2.5 give box 1 = 2.5 × 4 = 10, the inverse of the
                ' two branches above.
                Iput1 = Iput3 * Iput2
                Me.txtValues1.Text = Ans_Format_function(CStr(Iput1))
            End If
        End If

    End Sub

    ''' <summary>
    ''' The same menu item runs a different routine depending on GlVal. Any GlVal other than the
    ''' three listed only sets the flag below.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The flag is set before dispatch and on every click, even when no branch matches.
        xxx_tabpage2 = 1
        If GlVal = 809 Then
            Auto_809()
        ElseIf GlVal = 810 Then
            funcSolve2()
        ElseIf GlVal = 865 Then
            Auto_865()
        End If
    End Sub

    ''' <summary>
    ''' Clears registry.strnum so that the value does not carry over after this form closes.
    ''' </summary>
    Private Sub frm444_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        registry.strnum = Nothing
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' The panel moves up by the scroll value. For example, a value of 40 puts Panelscroll1.Top
        ' at -40, which shows content 40 pixels further down.
        Me.Panelscroll1.Top = -1 * Me.VScrollBar1.Value
    End Sub

#Region "PocketPC Functions"

    ''' <summary>
    ''' Moves the existing keys into the landscape grid and rebuilds the landscape OK button. All
    ''' the but_ fields must already hold buttons, or setting Bounds fails. Keys are 45×33 with
    ''' columns 46 pixels apart (x = 0, 46, 92, 138, 184, 230) and row tops 32 apart (y = 29, 61,
    ''' 93).
    ''' </summary>
    Public Sub landscaperesize_Panelnokey()
        'Keys 1-0
        Me.but_dec.Bounds = New Rectangle(138, 93, 45, 33)
        Me.but_ad.Bounds = New Rectangle(92, 93, 45, 33)
        Me.but_0.Bounds = New Rectangle(46, 93, 45, 33)
        ' In landscape the digits run four to a row: 6–9 on top, 2–5 in the middle, and 1, 0, ad
        ' and dec on the bottom.
        Me.but_1.Bounds = New Rectangle(0, 93, 45, 33)
        Me.but_2.Bounds = New Rectangle(0, 61, 45, 33)
        Me.but_3.Bounds = New Rectangle(46, 61, 45, 33)
        Me.but_4.Bounds = New Rectangle(92, 61, 45, 33)
        Me.but_5.Bounds = New Rectangle(138, 61, 45, 33)
        Me.but_6.Bounds = New Rectangle(0, 29, 45, 33)
        Me.but_7.Bounds = New Rectangle(46, 29, 45, 33)
        Me.but_8.Bounds = New Rectangle(92, 29, 45, 33)
        Me.but_9.Bounds = New Rectangle(138, 29, 45, 33)
        Me.but_pi.Bounds = New Rectangle(184, 29, 45, 33)
        Me.but_e.Bounds = New Rectangle(230, 29, 45, 33)
        Me.but_clr.Bounds = New Rectangle(184, 61, 45, 33)
        Me.but_uconv.Bounds = New Rectangle(230, 61, 45, 33)
        Me.but_bcsp.Bounds = New Rectangle(184, 93, 45, 33)
        Me.but_c.Bounds = New Rectangle(230, 93, 45, 33)
        'OK
        If Me.butlan_ok IsNot Nothing Then Me.butlan_ok.Dispose()
        ' Any earlier butlan_ok is disposed before a new one is made, so repeated calls leave one
        ' such button. The but_ok created by the builders is a separate field and is not touched
        ' here.
        Me.butlan_ok = New PictureButton
        Me.butlan_ok.Parent = Me.Pnlkeybrdnew
        ' The OK column sits right of the last key column at x = 276. It spans all three rows:
        ' from y = 29 to 29 + 97 = 126, which equals the bottom row's 93 + 33.
        Me.butlan_ok.Bounds = New Rectangle(276, 29, 26, 97)
        butlan_ok.ForeColor = Color.Black
        ' ImListlanok keeps the normal image at index 0 and the pressed image at index 1.
        butlan_ok.BackgroundImage = Me.ImListlanok.Images(0)
        butlan_ok.PressedImage = Me.ImListlanok.Images(1)
    End Sub

    ''' <summary>
    ''' Creates a new PictureButton for each key and the OK button, and places them in the same
    ''' landscape positions that landscaperesize_Panelnokey uses. The two routines must stay in step
    ''' when a position changes.
    ''' </summary>
    Public Sub landscape_Panelnokey()
        'Keys 1-0
        Me.but_dec = New PictureButton
        ' Setting Parent puts the button into Pnlkeybrdnew's controls, and that makes it show on
        ' the panel.
        Me.but_dec.Parent = Me.Pnlkeybrdnew
        Me.but_dec.Bounds = New Rectangle(138, 93, 45, 33)
        ' But_dec and Me.but_dec name the same field, because Visual Basic identifiers are not
        ' case-sensitive.
        But_dec.ForeColor = Color.Black
        ' ImList2 holds the normal images and ImList2p the pressed ones at matching indexes. dec
        ' is 0, digit n is n + 1, ad is 11, pi 12, e 13, clr 14, uconv 15, bcsp 16 and c 17, so
        ' both lists need at least 18 images.
        But_dec.BackgroundImage = Me.ImList2.Images(0)
        But_dec.PressedImage = Me.ImList2p.Images(0)

        Me.but_ad = New PictureButton
        Me.but_ad.Parent = Me.Pnlkeybrdnew
        Me.but_ad.Bounds = New Rectangle(92, 93, 45, 33)
        But_ad.ForeColor = Color.Black
        But_ad.BackgroundImage = Me.ImList2.Images(11)
        But_ad.PressedImage = Me.ImList2p.Images(11)

        Me.but_0 = New PictureButton
        Me.but_0.Parent = Me.Pnlkeybrdnew
        Me.but_0.Bounds = New Rectangle(46, 93, 45, 33)
        But_0.ForeColor = Color.Black
        ' Digit 0 uses image 1, following the digit-n-at-n + 1 rule. Digit 9 below uses image 10.
        But_0.BackgroundImage = Me.ImList2.Images(1)
        But_0.PressedImage = Me.ImList2p.Images(1)

        Me.but_1 = New PictureButton
        Me.but_1.Parent = Me.Pnlkeybrdnew
        Me.but_1.Bounds = New Rectangle(0, 93, 45, 33)
        But_1.ForeColor = Color.Black
        But_1.BackgroundImage = Me.ImList2.Images(2)
        But_1.PressedImage = Me.ImList2p.Images(2)

        Me.but_2 = New PictureButton
        Me.but_2.Parent = Me.Pnlkeybrdnew
        Me.but_2.Bounds = New Rectangle(0, 61, 45, 33)
        But_2.ForeColor = Color.Black
        But_2.BackgroundImage = Me.ImList2.Images(3)
        But_2.PressedImage = Me.ImList2p.Images(3)

        Me.but_3 = New PictureButton
        Me.but_3.Parent = Me.Pnlkeybrdnew
        Me.but_3.Bounds = New Rectangle(46, 61, 45, 33)
        But_3.ForeColor = Color.Black
        But_3.BackgroundImage = Me.ImList2.Images(4)
        But_3.PressedImage = Me.ImList2p.Images(4)

        Me.but_4 = New PictureButton
        Me.but_4.Parent = Me.Pnlkeybrdnew
        Me.but_4.Bounds = New Rectangle(92, 61, 45, 33)
        But_4.ForeColor = Color.Black
        But_4.BackgroundImage = Me.ImList2.Images(5)
        But_4.PressedImage = Me.ImList2p.Images(5)

        Me.but_5 = New PictureButton
        Me.but_5.Parent = Me.Pnlkeybrdnew
        Me.but_5.Bounds = New Rectangle(138, 61, 45, 33)
        But_5.ForeColor = Color.Black
        But_5.BackgroundImage = Me.ImList2.Images(6)
        But_5.PressedImage = Me.ImList2p.Images(6)

        Me.but_6 = New PictureButton
        Me.but_6.Parent = Me.Pnlkeybrdnew
        Me.but_6.Bounds = New Rectangle(0, 29, 45, 33)
        But_6.ForeColor = Color.Black
        But_6.BackgroundImage = Me.ImList2.Images(7)
        But_6.PressedImage = Me.ImList2p.Images(7)

        Me.but_7 = New PictureButton
        Me.but_7.Parent = Me.Pnlkeybrdnew
        Me.but_7.Bounds = New Rectangle(46, 29, 45, 33)
        But_7.ForeColor = Color.Black
        But_7.BackgroundImage = Me.ImList2.Images(8)
        But_7.PressedImage = Me.ImList2p.Images(8)

        Me.but_8 = New PictureButton
        Me.but_8.Parent = Me.Pnlkeybrdnew
        Me.but_8.Bounds = New Rectangle(92, 29, 45, 33)
        But_8.ForeColor = Color.Black
        But_8.BackgroundImage = Me.ImList2.Images(9)
        But_8.PressedImage = Me.ImList2p.Images(9)

        Me.but_9 = New PictureButton
        Me.but_9.Parent = Me.Pnlkeybrdnew
        Me.but_9.Bounds = New Rectangle(138, 29, 45, 33)
        But_9.ForeColor = Color.Black
        But_9.BackgroundImage = Me.ImList2.Images(10)
        But_9.PressedImage = Me.ImList2p.Images(10)

        Me.but_pi = New PictureButton
        Me.but_pi.Parent = Me.Pnlkeybrdnew
        Me.but_pi.Bounds = New Rectangle(184, 29, 45, 33)
        But_pi.ForeColor = Color.Black
        But_pi.BackgroundImage = Me.ImList2.Images(12)
        But_pi.PressedImage = Me.ImList2p.Images(12)

        Me.but_e = New PictureButton
        Me.but_e.Parent = Me.Pnlkeybrdnew
        Me.but_e.Bounds = New Rectangle(230, 29, 45, 33)
        But_e.ForeColor = Color.Black
        But_e.BackgroundImage = Me.ImList2.Images(13)
        But_e.PressedImage = Me.ImList2p.Images(13)

        Me.but_clr = New PictureButton
        Me.but_clr.Parent = Me.Pnlkeybrdnew
        Me.but_clr.Bounds = New Rectangle(184, 61, 45, 33)
        But_clr.ForeColor = Color.Black
        But_clr.BackgroundImage = Me.ImList2.Images(14)
        But_clr.PressedImage = Me.ImList2p.Images(14)

        Me.but_uconv = New PictureButton
        Me.but_uconv.Parent = Me.Pnlkeybrdnew
        Me.but_uconv.Bounds = New Rectangle(230, 61, 45, 33)
        But_uconv.ForeColor = Color.Black
        But_uconv.BackgroundImage = Me.ImList2.Images(15)
        But_uconv.PressedImage = Me.ImList2p.Images(15)

        Me.but_bcsp = New PictureButton
        Me.but_bcsp.Parent = Me.Pnlkeybrdnew
        Me.but_bcsp.Bounds = New Rectangle(184, 93, 45, 33)
        But_bcsp.ForeColor = Color.Black
        But_bcsp.BackgroundImage = Me.ImList2.Images(16)
        But_bcsp.PressedImage = Me.ImList2p.Images(16)

        Me.but_c = New PictureButton
        Me.but_c.Parent = Me.Pnlkeybrdnew
        Me.but_c.Bounds = New Rectangle(230, 93, 45, 33)
        But_c.ForeColor = Color.Black
        But_c.BackgroundImage = Me.ImList2.Images(17)
        But_c.PressedImage = Me.ImList2p.Images(17)

        'OK
        Me.but_ok = New PictureButton
        ' This OK button is stored in but_ok, not butlan_ok, and uses the same bounds and images
        ' as the landscape resize routine.
        Me.but_ok.Parent = Me.Pnlkeybrdnew
        Me.but_ok.Bounds = New Rectangle(276, 29, 26, 97)
        But_ok.ForeColor = Color.Black
        But_ok.BackgroundImage = Me.ImListlanok.Images(0)
        But_ok.PressedImage = Me.ImListlanok.Images(1)
    End Sub

    ''' <summary>
    ''' Moves the existing keys into the portrait grid and rebuilds the portrait OK button. The keys
    ''' must already exist. Columns are 48 pixels apart (x = 2, 50, 98, 146, 194) and row tops 42
    ''' apart (y = 38, 80, 122, 164).
    ''' </summary>
    Public Sub Potraitresize_Panelnokey()
        'Keys 1-0
        Me.but_dec.Bounds = New Rectangle(98, 164, 45, 33)
        Me.but_ad.Bounds = New Rectangle(50, 164, 45, 33)
        ' Portrait uses a three-wide digit block: 7–9 on top, then 4–6 and 1–3, with 0, ad and dec
        ' on the bottom row. The function keys take the two columns to the right.
        Me.but_0.Bounds = New Rectangle(2, 164, 45, 33)
        Me.but_1.Bounds = New Rectangle(2, 122, 45, 33)
        Me.but_2.Bounds = New Rectangle(50, 122, 45, 33)
        Me.but_3.Bounds = New Rectangle(98, 122, 45, 33)
        Me.but_4.Bounds = New Rectangle(2, 80, 45, 33)
        Me.but_5.Bounds = New Rectangle(50, 80, 45, 33)
        Me.but_6.Bounds = New Rectangle(98, 80, 45, 33)
        Me.but_7.Bounds = New Rectangle(2, 38, 45, 33)
        Me.but_8.Bounds = New Rectangle(50, 38, 45, 33)
        Me.but_9.Bounds = New Rectangle(98, 38, 45, 33)
        Me.but_pi.Bounds = New Rectangle(146, 38, 45, 33)
        Me.but_e.Bounds = New Rectangle(194, 38, 45, 33)
        Me.but_clr.Bounds = New Rectangle(146, 80, 45, 33)
        Me.but_uconv.Bounds = New Rectangle(194, 80, 45, 33)
        Me.but_bcsp.Bounds = New Rectangle(146, 122, 45, 33)
        Me.but_c.Bounds = New Rectangle(194, 122, 45, 33)

        'OK
        If Me.butpot_ok IsNot Nothing Then Me.butpot_ok.Dispose()
        ' As in landscape, any previous butpot_ok is disposed before it is replaced.
        Me.butpot_ok = New PictureButton
        Me.butpot_ok.Parent = Me.Pnlkeybrdnew
        ' The portrait OK button fills the bottom row under the two right-hand columns: 92 pixels
        ' wide starting at x = 146, ending at 238, next to the right edge of the 194 column.
        Me.butpot_ok.Bounds = New Rectangle(146, 164, 92, 33)
        butpot_ok.ForeColor = Color.Black
        butpot_ok.BackgroundImage = Me.ImList3.Images(0)
        butpot_ok.PressedImage = Me.ImList3.Images(1)

    End Sub

    ''' <summary>
    ''' Creates every key and the OK button for portrait mode at the positions
    ''' Potraitresize_Panelnokey repeats. Each call makes new instances and does not reuse the
    ''' previous ones.
    ''' </summary>
    Public Sub Potrait_Panelnokey()
        'Keys 1-0
        Me.but_dec = New PictureButton
        Me.but_dec.Parent = Me.Pnlkeybrdnew
        Me.but_dec.Bounds = New Rectangle(98, 164, 45, 33)
        Me.but_dec.ForeColor = Color.Black
        ' Same image-index mapping as the landscape builder: the normal image comes from ImList2
        ' and the pressed image from ImList2p at the same index.
        Me.but_dec.BackgroundImage = Me.ImList2.Images(0)
        Me.but_dec.PressedImage = Me.ImList2p.Images(0)

        Me.but_ad = New PictureButton
        Me.but_ad.Parent = Me.Pnlkeybrdnew
        Me.but_ad.Bounds = New Rectangle(50, 164, 45, 33)
        Me.but_ad.ForeColor = Color.Black
        Me.but_ad.BackgroundImage = Me.ImList2.Images(11)
        Me.but_ad.PressedImage = Me.ImList2p.Images(11)

        Me.but_0 = New PictureButton
        Me.but_0.Parent = Me.Pnlkeybrdnew
        Me.but_0.Bounds = New Rectangle(2, 164, 45, 33)
        Me.but_0.ForeColor = Color.Black
        Me.but_0.BackgroundImage = Me.ImList2.Images(1)
        Me.but_0.PressedImage = Me.ImList2p.Images(1)

        Me.but_1 = New PictureButton
        Me.but_1.Parent = Me.Pnlkeybrdnew
        Me.but_1.Bounds = New Rectangle(2, 122, 45, 33)
        Me.but_1.ForeColor = Color.Black
        Me.but_1.BackgroundImage = Me.ImList2.Images(2)
        Me.but_1.PressedImage = Me.ImList2p.Images(2)

        Me.but_2 = New PictureButton
        Me.but_2.Parent = Me.Pnlkeybrdnew
        Me.but_2.Bounds = New Rectangle(50, 122, 45, 33)
        Me.but_2.ForeColor = Color.Black
        Me.but_2.BackgroundImage = Me.ImList2.Images(3)
        Me.but_2.PressedImage = Me.ImList2p.Images(3)

        Me.but_3 = New PictureButton
        Me.but_3.Parent = Me.Pnlkeybrdnew
        Me.but_3.Bounds = New Rectangle(98, 122, 45, 33)
        Me.but_3.ForeColor = Color.Black
        Me.but_3.BackgroundImage = Me.ImList2.Images(4)
        Me.but_3.PressedImage = Me.ImList2p.Images(4)

        Me.but_4 = New PictureButton
        Me.but_4.Parent = Me.Pnlkeybrdnew
        Me.but_4.Bounds = New Rectangle(2, 80, 45, 33)
        Me.but_4.ForeColor = Color.Black
        Me.but_4.BackgroundImage = Me.ImList2.Images(5)
        Me.but_4.PressedImage = Me.ImList2p.Images(5)

        Me.but_5 = New PictureButton
        Me.but_5.Parent = Me.Pnlkeybrdnew
        Me.but_5.Bounds = New Rectangle(50, 80, 45, 33)
        Me.but_5.ForeColor = Color.Black
        Me.but_5.BackgroundImage = Me.ImList2.Images(6)
        Me.but_5.PressedImage = Me.ImList2p.Images(6)

        Me.but_6 = New PictureButton
        Me.but_6.Parent = Me.Pnlkeybrdnew
        Me.but_6.Bounds = New Rectangle(98, 80, 45, 33)
        Me.but_6.ForeColor = Color.Black
        Me.but_6.BackgroundImage = Me.ImList2.Images(7)
        Me.but_6.PressedImage = Me.ImList2p.Images(7)

        Me.but_7 = New PictureButton
        Me.but_7.Parent = Me.Pnlkeybrdnew
        Me.but_7.Bounds = New Rectangle(2, 38, 45, 33)
        Me.but_7.ForeColor = Color.Black
        Me.but_7.BackgroundImage = Me.ImList2.Images(8)
        Me.but_7.PressedImage = Me.ImList2p.Images(8)

        Me.but_8 = New PictureButton
        Me.but_8.Parent = Me.Pnlkeybrdnew
        Me.but_8.Bounds = New Rectangle(50, 38, 45, 33)
        Me.but_8.ForeColor = Color.Black
        Me.but_8.BackgroundImage = Me.ImList2.Images(9)
        Me.but_8.PressedImage = Me.ImList2p.Images(9)

        Me.but_9 = New PictureButton
        Me.but_9.Parent = Me.Pnlkeybrdnew
        Me.but_9.Bounds = New Rectangle(98, 38, 45, 33)
        Me.but_9.ForeColor = Color.Black
        Me.but_9.BackgroundImage = Me.ImList2.Images(10)
        Me.but_9.PressedImage = Me.ImList2p.Images(10)

        Me.but_pi = New PictureButton
        Me.but_pi.Parent = Me.Pnlkeybrdnew
        Me.but_pi.Bounds = New Rectangle(146, 38, 45, 33)
        Me.but_pi.ForeColor = Color.Black
        Me.but_pi.BackgroundImage = Me.ImList2.Images(12)
        Me.but_pi.PressedImage = Me.ImList2p.Images(12)

        Me.but_e = New PictureButton
        Me.but_e.Parent = Me.Pnlkeybrdnew
        Me.but_e.Bounds = New Rectangle(194, 38, 45, 33)
        Me.but_e.ForeColor = Color.Black
        Me.but_e.BackgroundImage = Me.ImList2.Images(13)
        Me.but_e.PressedImage = Me.ImList2p.Images(13)

        Me.but_clr = New PictureButton
        Me.but_clr.Parent = Me.Pnlkeybrdnew
        Me.but_clr.Bounds = New Rectangle(146, 80, 45, 33)
        Me.but_clr.ForeColor = Color.Black
        Me.but_clr.BackgroundImage = Me.ImList2.Images(14)
        Me.but_clr.PressedImage = Me.ImList2p.Images(14)

        Me.but_uconv = New PictureButton
        Me.but_uconv.Parent = Me.Pnlkeybrdnew
        Me.but_uconv.Bounds = New Rectangle(194, 80, 45, 33)
        Me.but_uconv.ForeColor = Color.Black
        Me.but_uconv.BackgroundImage = Me.ImList2.Images(15)
        Me.but_uconv.PressedImage = Me.ImList2p.Images(15)

        Me.but_bcsp = New PictureButton
        Me.but_bcsp.Parent = Me.Pnlkeybrdnew
        Me.but_bcsp.Bounds = New Rectangle(146, 122, 45, 33)
        Me.but_bcsp.ForeColor = Color.Black
        Me.but_bcsp.BackgroundImage = Me.ImList2.Images(16)
        Me.but_bcsp.PressedImage = Me.ImList2p.Images(16)

        Me.but_c = New PictureButton
        Me.but_c.Parent = Me.Pnlkeybrdnew
        Me.but_c.Bounds = New Rectangle(194, 122, 45, 33)
        Me.but_c.ForeColor = Color.Black
        Me.but_c.BackgroundImage = Me.ImList2.Images(17)
        Me.but_c.PressedImage = Me.ImList2p.Images(17)

        'OK
        Me.but_ok = New PictureButton
        ' The portrait OK button is stored in but_ok and parented to the same panel as the keys.
        Me.but_ok.Parent = Me.Pnlkeybrdnew
        Me.but_ok.Bounds = New Rectangle(146, 164, 92, 33)
        Me.but_ok.ForeColor = Color.Black
        ' ImList3 holds the wide portrait OK images, with the normal image at index 0 and the
        ' pressed image at index 1.
        Me.but_ok.BackgroundImage = Me.ImList3.Images(0)
        Me.but_ok.PressedImage = Me.ImList3.Images(1)
    End Sub

#End Region

End Class

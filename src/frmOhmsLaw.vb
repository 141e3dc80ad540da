' Implements a four-box Ohm's law calculator. The user fills exactly two of txtValues1 to
' txtValues4, and a menu item runs funcSolve, which derives the other two from box1 = box2 × box3
' and box4 = box1 × box2. Text reaches the boxes in two ways: by typing, which is filtered key by
' key to digits, dot and minus, or through a row of picture buttons built in the constructor. The
' shared field bytCntrIndex1 is set whenever a box gains focus or is clicked, typed in or changed,
' and it decides which box those buttons and the backspace key edit. Other menu items clear all
' boxes, open a help form, or append the four label = value lines to a text file.
Option Strict Off
Option Explicit On
Public Class frmOhmsLaw

    ''' <summary>
    ''' Builds the on-screen keypad once the designer controls exist. It places twelve
    ''' PictureButtons in one row at y = 230, each digit key 17 by 20 pixels and 18 pixels apart.
    ''' Keys 1 to 9 sit at x = 0 to 144, key 0 at 162, the decimal key at 180, and the 41-pixel-wide
    ''' backspace key at 198.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Me.ibut0 = New PictureButton
        ' Setting Parent adds the button to this form's Controls collection, so no separate
        ' Controls.Add call is needed.
        Me.ibut0.Parent = Me
        Me.ibut0.Bounds = New System.Drawing.Rectangle(162, 230, 17, 20)
        Me.ibut0.ForeColor = System.Drawing.Color.Black
        ' IList3 holds the keys' faces in pairs in digit order 0 to 9, then the decimal key. Image
        ' 2k is the resting face and 2k + 1 the pressed face, so key 0 uses images 0 and 1 and the
        ' decimal key uses 20 and 21.
        Me.ibut0.BackgroundImage = IList3.Images(0)
        Me.ibut0.PressedImage = IList3.Images(1)

        Me.ibut1 = New PictureButton
        Me.ibut1.Parent = Me
        Me.ibut1.Bounds = New System.Drawing.Rectangle(0, 230, 17, 20)
        Me.ibut1.ForeColor = System.Drawing.Color.Black
        Me.ibut1.BackgroundImage = IList3.Images(2)
        Me.ibut1.PressedImage = IList3.Images(3)

        Me.ibut2 = New PictureButton
        Me.ibut2.Parent = Me
        Me.ibut2.Bounds = New System.Drawing.Rectangle(18, 230, 17, 20)
        Me.ibut2.ForeColor = System.Drawing.Color.Black
        Me.ibut2.BackgroundImage = IList3.Images(4)
        Me.ibut2.PressedImage = IList3.Images(5)

        Me.ibut3 = New PictureButton
        Me.ibut3.Parent = Me
        Me.ibut3.Bounds = New System.Drawing.Rectangle(36, 230, 17, 20)
        Me.ibut3.ForeColor = System.Drawing.Color.Black
        Me.ibut3.BackgroundImage = IList3.Images(6)
        Me.ibut3.PressedImage = IList3.Images(7)

        Me.ibut4 = New PictureButton
        Me.ibut4.Parent = Me
        Me.ibut4.Bounds = New System.Drawing.Rectangle(54, 230, 17, 20)
        Me.ibut4.ForeColor = System.Drawing.Color.Black
        Me.ibut4.BackgroundImage = IList3.Images(8)
        Me.ibut4.PressedImage = IList3.Images(9)

        Me.ibut5 = New PictureButton
        Me.ibut5.Parent = Me
        Me.ibut5.Bounds = New System.Drawing.Rectangle(72, 230, 17, 20)
        Me.ibut5.ForeColor = System.Drawing.Color.Black
        Me.ibut5.BackgroundImage = IList3.Images(10)
        Me.ibut5.PressedImage = IList3.Images(11)

        Me.ibut6 = New PictureButton
        Me.ibut6.Parent = Me
        Me.ibut6.Bounds = New System.Drawing.Rectangle(90, 230, 17, 20)
        Me.ibut6.ForeColor = System.Drawing.Color.Black
        Me.ibut6.BackgroundImage = IList3.Images(12)
        Me.ibut6.PressedImage = IList3.Images(13)

        Me.ibut7 = New PictureButton
        Me.ibut7.Parent = Me
        Me.ibut7.Bounds = New System.Drawing.Rectangle(108, 230, 17, 20)
        Me.ibut7.ForeColor = System.Drawing.Color.Black
        Me.ibut7.BackgroundImage = IList3.Images(14)
        Me.ibut7.PressedImage = IList3.Images(15)

        Me.ibut8 = New PictureButton
        Me.ibut8.Parent = Me
        Me.ibut8.Bounds = New System.Drawing.Rectangle(126, 230, 17, 20)
        Me.ibut8.ForeColor = System.Drawing.Color.Black
        Me.ibut8.BackgroundImage = IList3.Images(16)
        Me.ibut8.PressedImage = IList3.Images(17)

        Me.ibut9 = New PictureButton
        Me.ibut9.Parent = Me
        Me.ibut9.Bounds = New System.Drawing.Rectangle(144, 230, 17, 20)
        Me.ibut9.ForeColor = System.Drawing.Color.Black
        Me.ibut9.BackgroundImage = IList3.Images(18)
        Me.ibut9.PressedImage = IList3.Images(19)

        Me.ibutdec = New PictureButton
        Me.ibutdec.Parent = Me
        Me.ibutdec.Bounds = New System.Drawing.Rectangle(180, 230, 17, 20)
        Me.ibutdec.ForeColor = System.Drawing.Color.Black
        Me.ibutdec.BackgroundImage = IList3.Images(20)
        Me.ibutdec.PressedImage = IList3.Images(21)

        Me.ibacksp = New PictureButton
        Me.ibacksp.Parent = Me
        Me.ibacksp.Bounds = New System.Drawing.Rectangle(198, 230, 41, 20)
        Me.ibacksp.ForeColor = System.Drawing.Color.Black
        ' Backspace draws its two faces from the separate IList4, images 0 and 1.
        Me.ibacksp.BackgroundImage = IList4.Images(0)
        Me.ibacksp.PressedImage = IList4.Images(1)


    End Sub

    'Declaration of variables used in the form
    Dim piLastX, piLastY As String

    ''' <summary>
    ''' Selects which box the keypad and backspace edit: 1 to 4 for txtValues1 to txtValues4. It
    ''' starts at 0, which matches no box, so keypad presses do nothing until a box has been
    ''' focused, clicked, typed in or changed.
    ''' </summary>
    Dim bytCntrIndex1 As Byte

    ''' <summary>
    ''' KeyAscii holds the character code of the last key pressed in a box and is shared by every
    ''' key and text handler. dblE, together with the I, R and W fields below, holds the four
    ''' quantities while funcSolve runs.
    ''' </summary>
    Dim dblE, KeyAscii, piMenuLeft, piMenuTop As Double

    Dim I, z, R, W As Double

    Dim flgip As Integer

    Private Sub frmOhmsLaw_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Clicking the box makes it the keypad target. The character check reuses the code left by the
    ''' last KeyPress and only resets the KeyAscii field; the box's text is left untouched.
    ''' </summary>
    Private Sub txtValues1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues1.Click
        flgip = 1
        bytCntrIndex1 = 1
        Dim DateYear As String = "0123456789.-"
        If KeyAscii > 26 Then
            If (InStr(DateYear, Chr(KeyAscii))) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub
    Private Sub txtValues1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues1.KeyPress
        bytCntrIndex1 = 1
        KeyAscii = AscW(e.KeyChar)
        Dim DateYear As String = "0123456789.-"
        ' Codes up to 26, such as backspace (8), pass unfiltered so editing keys still work. Any
        ' other character outside the allowed set is rejected by setting Handled, so it never
        ' reaches the box: typing "a" (97) is dropped, while "5" (53) is kept.
        If KeyAscii > 26 Then
            If (InStr(DateYear, ChrW(KeyAscii))) = 0 Then
                KeyAscii = 0
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any real change to box 2 makes box 2 the keypad target, including text written by funcSolve
    ''' or the keypad.
    ''' </summary>
    Private Sub txtValues2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues2.TextChanged
        flgip = 2
        bytCntrIndex1 = 2
        Dim DateYear As String = "0123456789.-"
        If KeyAscii > 26 Then
            If (InStr(DateYear, Chr(KeyAscii))) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub
    Private Sub txtValues3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues3.TextChanged
        flgip = 3
        bytCntrIndex1 = 3
        Dim DateYear As String = "0123456789.-"
        If KeyAscii > 26 Then
            If (InStr(DateYear, Chr(KeyAscii))) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValues3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues3.KeyPress
        bytCntrIndex1 = 3
        KeyAscii = AscW(e.KeyChar)
        Dim DateYear As String = "0123456789.-"
        If KeyAscii > 26 Then
            If (InStr(DateYear, ChrW(KeyAscii))) = 0 Then
                KeyAscii = 0
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtValues4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues4.TextChanged
        flgip = 4
        bytCntrIndex1 = 4
        Dim DateYear As String = "0123456789.-"
        If KeyAscii > 26 Then

            If (InStr(DateYear, Chr(KeyAscii))) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValues4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues4.KeyPress
        bytCntrIndex1 = 4
        KeyAscii = AscW(e.KeyChar)
        Dim DateYear As String = "0123456789.-"
        If KeyAscii > 26 Then
            If (InStr(DateYear, ChrW(KeyAscii))) = 0 Then
                KeyAscii = 0
                e.Handled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Appends a report to a text file under \My Documents\: a title line, a line holding a
    ''' carriage return, then label = value for boxes 1 to 4 in order. The only varying part of the
    ''' file name is the current second (0 to 59). Because the True argument opens the file for
    ''' appending, saves made in the same second of different minutes add to one file.
    ''' </summary>
    Private Sub SaveToFile()

        Dim FileArr(6) As String
        Dim filenm As Object
        filenm = FileArr(0) & Second(Now)
        Dim sw As New System.IO.StreamWriter("\My Documents\" & filenm & ".txt", True)
        sw.WriteLine("Ohm's Law")
        ' WriteLine puts its own line terminator after the carriage return character, so this
        ' separator holds both.
        sw.WriteLine(ControlChars.Cr)
        sw.WriteLine(lblvalues1.Text & " = " & txtValues1.Text)
        sw.WriteLine(lblvalues2.Text & " = " & txtValues2.Text)
        sw.WriteLine(lblvalues3.Text & " = " & txtValues3.Text)
        sw.WriteLine(lblvalues4.Text & " = " & txtValues4.Text)
        ' The message box appears before Close, so the buffered lines reach the disk only after
        ' the user dismisses it.
        MsgBox("File Saved As \My Documents\" & filenm & ".txt", MsgBoxStyle.Information, "EngCalc Full- CYVELOR Tech")
        sw.Close()
    End Sub

    ''' <summary>
    ''' Removes the last character of whichever box bytCntrIndex1 selects. The loop runs exactly
    ''' once, and a target of 0 matches no branch, so nothing changes.
    ''' </summary>
    Private Sub ibacksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibacksp.Click
        Dim intIndex As Integer
        For intIndex = bytCntrIndex1 To bytCntrIndex1
            If intIndex = 1 Then
                txtValues1.Text = MidValBS(txtValues1.Text)
            End If
            If intIndex = 2 Then
                txtValues2.Text = MidValBS(txtValues2.Text)
            End If
            If intIndex = 3 Then
                txtValues3.Text = MidValBS(txtValues3.Text)
            End If
            If intIndex = 4 Then
                txtValues4.Text = MidValBS(txtValues4.Text)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the text minus its last character, so "12.5" becomes "12.". Empty or all-space text
    ''' leaves the result as Nothing, which the caller's Text assignment shows as an empty box, so "
    ''' " is cleared in one press.
    ''' </summary>
    Private Function MidValBS(ByVal strTxtVal As String) As String
        If Len(Trim(strTxtVal)) > 0 Then
            MidValBS = Mid$(strTxtVal, 1, Len(strTxtVal) - 1)
        End If

    End Function
    ''' <summary>
    ''' Appends a dot without checking for one already present. "1.2." fails IsNumeric, so funcSolve
    ''' then treats that box as unfilled.
    ''' </summary>
    Private Sub ibutdec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibutdec.Click
        NumDisplay(".")
    End Sub
    ''' <summary>
    ''' Solves only when exactly two boxes are numeric. The nine checks before the conversions
    ''' reject all four boxes filled, none filled, any single box and any three, which covers every
    ''' other count. Each of the six pair cases below then computes the two missing values and
    ''' exits.
    ''' </summary>
    Private Sub funcSolve()

        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) And IsNumeric(txtValues4.Text) Then
            MsgBox("You need only two inputs, please press clear and enter only two inputs", MsgBoxStyle.Information, "EngCalc Full- CYVELOR Tech")
            Exit Sub
        End If

        If IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc Full- CYVELOR Tech")
            Exit Sub
        End If

        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc Full- CYVELOR Tech")
            Exit Sub
        End If

        If IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc Full- CYVELOR Tech")
            Exit Sub
        End If

        If IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc Full- CYVELOR Tech")
            Exit Sub
        End If

        If IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc Full- CYVELOR Tech")
            Exit Sub
        End If

        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You cannot have more than two inputs", MsgBoxStyle.Information, "EngCalc Full- CYVELOR Tech")
            Exit Sub
        End If

        If IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) And IsNumeric(txtValues4.Text) Then
            MsgBox("You cannot have more than two inputs", MsgBoxStyle.Information, "EngCalc Full- CYVELOR Tech")
            Exit Sub
        End If

        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) And IsNumeric(txtValues4.Text) Then
            MsgBox("You cannot have more than two inputs", MsgBoxStyle.Information, "EngCalc Full- CYVELOR Tech")
            Exit Sub
        End If

        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) Then
            MsgBox("You cannot have more than two inputs", MsgBoxStyle.Information, "EngCalc Full- CYVELOR Tech")
            Exit Sub
        End If

        ' Every numeric box is loaded here. Each branch below reads only fields whose boxes were
        ' just loaded, so values left from an earlier solve or from NumDisplay's loop never enter
        ' a result.
        If IsNumeric(txtValues1.Text) Then
            dblE = CDbl(Trim(txtValues1.Text))
        End If

        If IsNumeric(txtValues2.Text) Then
            I = CDbl(Trim(txtValues2.Text))
        End If

        If IsNumeric(txtValues3.Text) Then
            R = CDbl(Trim(txtValues3.Text))
        End If

        If IsNumeric(txtValues4.Text) Then
            W = CDbl(Trim(txtValues4.Text))
        End If

        ' With box 1 = 12 and box 2 = 2, box 4 becomes 24 and box 3 becomes 6. A zero divisor
        ' gives a Double infinity or NaN rather than an exception, and CStr writes that text into
        ' the box.
        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) Then
            W = dblE * I
            R = dblE / I
            ' Each write raises that box's TextChanged and moves the keypad target, so here box 3,
            ' written last, becomes the target. All four boxes are now numeric, so a second solve
            ' is refused until the boxes are cleared.
            txtValues4.Text = CStr(W)
            txtValues3.Text = CStr(R)
            Exit Sub
        End If
        ' With box 1 = 12 and box 3 = 6: box 2 = 12 / 6 = 2 and box 4 = 144 / 6 = 24.
        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues3.Text) Then
            I = dblE / R
            W = (dblE ^ 2) / R
            txtValues2.Text = CStr(I)
            txtValues4.Text = CStr(W)
            Exit Sub
        End If
        ' With box 1 = 12 and box 4 = 24: box 2 = 24 / 12 = 2 and box 3 = 144 / 24 = 6.
        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues4.Text) Then
            I = W / dblE
            R = (dblE ^ 2) / W
            txtValues2.Text = CStr(I)
            txtValues3.Text = CStr(R)
            Exit Sub
        End If
        ' With box 2 = 2 and box 3 = 6: box 1 = 12 and box 4 = 4 × 6 = 24.
        If IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) Then
            dblE = I * R
            W = (I ^ 2) * R
            txtValues1.Text = CStr(dblE)
            txtValues4.Text = CStr(W)
            Exit Sub
        End If
        ' With box 2 = 2 and box 4 = 24: box 1 = 24 / 2 = 12 and box 3 = 24 / 4 = 6.
        If IsNumeric(txtValues2.Text) And IsNumeric(txtValues4.Text) Then
            dblE = W / I
            R = W / (I ^ 2)
            txtValues1.Text = CStr(dblE)
            txtValues3.Text = CStr(R)
            Exit Sub
        End If
        ' With box 3 = 6 and box 4 = 24: box 1 = √144 = 12 and box 2 = √4 = 2. A negative product
        ' or quotient makes Math.Sqrt return NaN.
        If IsNumeric(txtValues3.Text) And IsNumeric(txtValues4.Text) Then
            dblE = Math.Sqrt(W * R)
            I = Math.Sqrt(W / R)
            txtValues1.Text = CStr(dblE)
            txtValues2.Text = CStr(I)
            Exit Sub
        End If

    End Sub

    Private Sub lblvalues1_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblvalues1.ParentChanged

    End Sub

    Private Sub lblvalues2_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblvalues2.ParentChanged

    End Sub

    Private Sub lblvalues3_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblvalues3.ParentChanged

    End Sub

    Private Sub lblvalues4_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblvalues4.ParentChanged

    End Sub

    Private Sub ibut1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut1.Click
        NumDisplay("1")
    End Sub
    Private Sub ibut2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut2.Click
        NumDisplay("2")
    End Sub
    Private Sub ibut3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut3.Click
        NumDisplay("3")
    End Sub
    Private Sub ibut4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut4.Click
        NumDisplay("4")
    End Sub
    Private Sub ibut5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut5.Click
        NumDisplay("5")
    End Sub
    Private Sub ibut6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut6.Click
        NumDisplay("6")
    End Sub
    Private Sub ibut7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut7.Click
        NumDisplay("7")
    End Sub
    Private Sub ibut8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut8.Click
        NumDisplay("8")
    End Sub
    Private Sub ibut9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut9.Click
        NumDisplay("9")
    End Sub
    Private Sub ibut0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut0.Click
        NumDisplay("0")
    End Sub

    ''' <summary>
    ''' Appends strNV to the box chosen by bytCntrIndex1, using the same single-pass selection as
    ''' the backspace handler. Its loop variable is the class field I, not a local. Keypad text
    ''' bypasses the KeyPress filter, so only the strings the callers pass keep a box to digits and
    ''' dots.
    ''' </summary>
    Private Function NumDisplay(ByVal strNV As String)
        For I = bytCntrIndex1 To bytCntrIndex1
            If I = 1 Then
                txtValues1.Text = txtValues1.Text & strNV
            End If
            If I = 2 Then
                txtValues2.Text = txtValues2.Text & strNV
            End If
            If I = 3 Then
                txtValues3.Text = txtValues3.Text & strNV
            End If
            If I = 4 Then
                txtValues4.Text = txtValues4.Text & strNV
            End If
        Next
    End Function

    ''' <summary>
    ''' Shows box 4's label and value together. The other three labels do the same on GotFocus
    ''' instead of Click.
    ''' </summary>
    Private Sub lblvalues4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblvalues4.Click
        MsgBox(lblvalues4.Text & " = " & txtValues4.Text, vbOKOnly, "EngCalc Full- CYVELOR Tech")
    End Sub

    Private Sub lblvalues1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblvalues1.GotFocus
        MsgBox(lblvalues1.Text & " = " & txtValues1.Text, vbOKOnly, "EngCalc Full- CYVELOR Tech")
    End Sub

    Private Sub lblvalues2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblvalues2.GotFocus
        MsgBox(lblvalues2.Text & " = " & txtValues2.Text, vbOKOnly, "EngCalc Full- CYVELOR Tech")
    End Sub

    Private Sub lblvalues3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblvalues3.GotFocus
        MsgBox(lblvalues3.Text & " = " & txtValues3.Text, vbOKOnly, "EngCalc Full- CYVELOR Tech")
    End Sub

    Private Sub lblvalues2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lblvalues2.KeyUp

    End Sub

    ''' <summary>
    ''' Releasing a key in box 1 makes it the keypad target again. As in the click handler, the
    ''' check only touches KeyAscii.
    ''' </summary>
    Private Sub txtValues1_KeyUp1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtValues1.KeyUp
        flgip = 1
        bytCntrIndex1 = 1
        Dim DateYear As String = "0123456789.-"
        If KeyAscii > 26 Then
            If (InStr(DateYear, Chr(KeyAscii))) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValues1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues1.TextChanged

    End Sub

    ''' <summary>
    ''' Entering box n sets bytCntrIndex1 to n, so the keypad follows the most recently focused box.
    ''' </summary>
    Private Sub txtValues1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues1.GotFocus
        bytCntrIndex1 = 1
    End Sub

    Private Sub txtValues3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues3.GotFocus
        bytCntrIndex1 = 3
    End Sub

    Private Sub txtValues2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues2.GotFocus
        bytCntrIndex1 = 2
    End Sub

    Private Sub txtValues4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues4.GotFocus
        bytCntrIndex1 = 4
    End Sub

    ''' <summary>
    ''' Show is non-modal and a new form is created on each click, so repeated clicks open several
    ''' help windows.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim HelpPage As New frmHelp
        HelpPage.Show()
    End Sub

    ''' <summary>
    ''' Clears all four boxes, which is needed between solves. Each box whose text actually changes
    ''' raises TextChanged, so the keypad target ends on the last of boxes 2 to 4 that held text.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        txtValues1.Text = "" : txtValues2.Text = "" : txtValues3.Text = "" : txtValues4.Text = ""

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        funcSolve()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Call SaveToFile()
    End Sub


    Private Sub frmOhmsLaw_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub
End Class

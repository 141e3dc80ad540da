''' <summary>
''' A three-mode equation solver form for a quadratic, two linear equations in x and y, or three
''' linear equations in x, y and z. Coefficients are typed into Panel1's text boxes with a
''' picture-button keypad built at load time from sprite-sheet bitmaps. Everything runs off
''' lst_Functions.SelectedIndex (0, 1 or 2): the Show_* layout subs and Calculate both dispatch on
''' it, and the Calculate_* subs read the boxes that layout shows and write x, y and z into txt_RX,
''' txt_RY and txt_RZ. A slide-in menu panel, filled with images on first open, sets the shared
''' Category and bool_EqSolve values and closes the form or opens other forms. Device_Type and
''' bool_Ptrt, set from the form and screen size, choose where the keypad and menu are placed on
''' load and on resize.
''' </summary>
Public Class Equation_Solver

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' FitScreen runs after InitializeComponent so it acts on controls that already exist.
        FitScreen(Me)

    End Sub

    ''' <summary>
    ''' int_width and int_height are the size of the next bitmap slice Copy cuts, so every caller
    ''' sets them just before calling Copy. Load_buttons changes them too. i is the loop counter
    ''' Create_Keypad uses.
    ''' </summary>
    Dim int_width As Integer, int_height As Integer, i As Integer
    ''' <summary>
    ''' Index 0 is the list toggle, 1 to 3 are Calculate, Clear and Delete, 4 opens the menu, and 5
    ''' to 16 are the digit, point and sign keys. KeyPad_Click tells them apart only by their Text
    ''' caption.
    ''' </summary>
    Private btn_Keypad() As PictureButton
    Private Menubtn() As PictureButton
    ''' <summary>
    ''' bool_Initialize stays False until Load finishes so Resize does nothing during setup.
    ''' bool_Menu records that Load_buttons has already put images on the menu buttons.
    ''' </summary>
    Dim bool_Initialize, bool_Menu As Boolean

    ''' <summary>
    ''' Uses the same index-to-mode mapping as Calculate. Setting SelectedIndex to 0 at the end of
    ''' Load also raises this event, so the form opens in quadratic mode.
    ''' </summary>
    Private Sub lst_Functions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_Functions.SelectedIndexChanged
        Select Case lst_Functions.SelectedIndex
            Case 0
                Show_Quadratic()
            Case 1
                Show_QSimultaneous()
            Case 2
                Show_CSimultaneous()
        End Select
        ' Hides the list once a mode is picked and copies the chosen item's text into the header
        ' label.
        lst_Functions.Visible = False
        lbl_Head.Text = lst_Functions.Text

    End Sub
    ''' <summary>
    ''' Row 1 becomes a, b and c of ax²+bx+c = 0, using txt_X1, txt_Y1 and txt_Z1. The result boxes
    ''' RX and RY take the two roots.
    ''' </summary>
    Sub Show_Quadratic()
        'Sub to clear and initialise quadratic equation solving
        Clear()
        lbl_X1.Text = "x²+"
        lbl_Y1.Text = "x +"
        lbl_Z1.Text = "= 0"
        txt_E1.Visible = False
        txt_E2.Visible = False
        txt_E3.Visible = False
        txt_Z1.Visible = True
        lbl_X2.Visible = False
        lbl_Y2.Visible = False
        lbl_Z2.Visible = False
        txt_X2.Visible = False
        txt_Y2.Visible = False
        txt_Z2.Visible = False
        lbl_X3.Visible = False
        lbl_Y3.Visible = False
        lbl_Z3.Visible = False
        txt_X3.Visible = False
        txt_Y3.Visible = False
        txt_Z3.Visible = False
        lbl_R1.Text = "x1="
        lbl_R2.Text = "x2="
        lbl_R3.Visible = False
        txt_RZ.Visible = False
        txt_X1.Focus()
    End Sub
    ''' <summary>
    ''' Rows 1 and 2 each become a·x + b·y = e. The E boxes hold the right-hand sides and every Z
    ''' box is hidden, so Calculate_QSimultaneous never reads a z coefficient.
    ''' </summary>
    Sub Show_QSimultaneous()
        'Sub to clear and initialise second degree simultaneous equation solving
        Clear()
        lbl_X1.Text = "x +"
        lbl_Y1.Text = "y "
        lbl_Z1.Text = "  ="
        lbl_Z2.Text = "  ="
        lbl_Z3.Text = "  ="
        lbl_Y2.Text = "y "
        txt_E1.Visible = True
        txt_E2.Visible = True
        txt_E3.Visible = False
        txt_Z1.Visible = False
        lbl_X2.Visible = True
        lbl_Y2.Visible = True
        lbl_Z2.Visible = True
        txt_X2.Visible = True
        txt_Y2.Visible = True
        txt_Z2.Visible = False
        lbl_X3.Visible = False
        lbl_Y3.Visible = False
        lbl_Z3.Visible = False
        txt_X3.Visible = False
        txt_Y3.Visible = False
        txt_Z3.Visible = False
        lbl_R1.Text = "x ="
        lbl_R2.Text = "y ="
        lbl_R3.Visible = False
        txt_RZ.Visible = False
        txt_X1.Focus()
    End Sub
    ''' <summary>
    ''' Shows the full 3×3 grid plus the three E boxes and the third result box, matching the twelve
    ''' inputs Calculate_CSimultaneous reads.
    ''' </summary>
    Sub Show_CSimultaneous()
        'Sub to clear and initialise third degree simultaneous equation solving
        Clear()
        lbl_X1.Text = "x +"
        lbl_Y1.Text = "y +"
        lbl_Z1.Text = "z ="
        lbl_Z2.Text = "z ="
        lbl_Z3.Text = "z ="
        lbl_Y2.Text = "y +"
        txt_E1.Visible = True
        txt_E2.Visible = True
        txt_E3.Visible = True
        txt_Z1.Visible = True
        lbl_X2.Visible = True
        lbl_Y2.Visible = True
        lbl_Z2.Visible = True
        txt_X2.Visible = True
        txt_Y2.Visible = True
        txt_Z2.Visible = True
        lbl_X3.Visible = True
        lbl_Y3.Visible = True
        lbl_Z3.Visible = True
        txt_X3.Visible = True
        txt_Y3.Visible = True
        txt_Z3.Visible = True
        lbl_R1.Text = "x ="
        lbl_R2.Text = "y ="
        lbl_R3.Text = "z ="
        lbl_R3.Visible = True
        txt_RZ.Visible = True
        txt_X1.Focus()
    End Sub
    ''' <summary>
    ''' Empties inputs and results alike, whether or not the box is visible in the current mode.
    ''' </summary>
    Sub Clear()
        'Sub to clear values from text fields
        txt_X1.Text = ""
        txt_Y1.Text = ""
        txt_Z1.Text = ""
        txt_X2.Text = ""
        txt_Y2.Text = ""
        txt_Z2.Text = ""
        txt_X3.Text = ""
        txt_Y3.Text = ""
        txt_Z3.Text = ""
        txt_E1.Text = ""
        txt_E2.Text = ""
        txt_E3.Text = ""
        txt_RX.Text = ""
        txt_RY.Text = ""
        txt_RZ.Text = ""
    End Sub

    ''' <summary>
    ''' Works like backspace on the focused box in Panel1: it removes the character left of the
    ''' caret. With the caret at position 0 it removes the character to its right instead, and an
    ''' empty box is left alone.
    ''' </summary>
    Sub Delete()
        'Sub to delete values one at a time
        Dim con As Control
        For Each con In Panel1.Controls
            If TypeOf con Is TextBox And con.Focused = True Then
                Dim txt As TextBox = CType(con, TextBox)
                If txt.SelectionStart > 0 Then
                    ' Selecting one character and replacing it with "" deletes it and leaves the
                    ' caret where it was.
                    txt.Select(txt.SelectionStart - 1, 1)
                    txt.SelectedText = ""
                ElseIf txt.Text.Length > 0 Then
                    txt.Select(txt.SelectionStart, 1)
                    txt.SelectedText = ""
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Dispatches on the same list indices as lst_Functions_SelectedIndexChanged. An index of -1
    ''' matches no case and does nothing.
    ''' </summary>
    Private Sub Calculate()
        Select Case lst_Functions.SelectedIndex
            Case 0
                Calculate_Quadratic()
            Case 1
                Calculate_QSimultaneous()
            Case 2
                Calculate_CSimultaneous()
        End Select
    End Sub
    ''' <summary>
    ''' Empty coefficients are taken as 1 and written back, so the boxes show the values actually
    ''' used. Text is converted to Double by implicit conversion. Non-numeric text raises an
    ''' exception, which the Catch in KeyPad_Click absorbs.
    ''' </summary>
    Sub Calculate_Quadratic()
        'sub for calculating a quadratic equation
        Dim A, B, C, Fx1, fx2 As Double

        If txt_X1.Text = "" Then
            A = 1
            txt_X1.Text = "1"
        Else : A = txt_X1.Text
        End If

        If txt_Y1.Text = "" Then
            B = 1
            txt_Y1.Text = "1"
        Else : B = txt_Y1.Text
        End If

        If txt_Z1.Text = "" Then
            C = 1
            txt_Z1.Text = "1"
        Else : C = txt_Z1.Text
        End If

        ' The discriminant b²−4ac picks the case. For example a=1, b=−3, c=2 gives 9−8=1 > 0, so
        ' x1=(3+1)/2=2 and x2=(3−1)/2=1.
        If B ^ 2 - (4 * A * C) < 0 Then
            MsgBox("There is no real roots to equation")
        ElseIf B ^ 2 - (4 * A * C) = 0 Then
            ' With a zero discriminant the single root −b/2a is written to both result boxes.
            MsgBox("There is only one root to equation")
            Fx1 = -B / (2 * A)
            txt_RX.Text = Fx1
            txt_RY.Text = Fx1
        Else
            Fx1 = (-B + Math.Sqrt(B ^ 2 - (4 * A * C))) / (2 * A)
            fx2 = (-B - Math.Sqrt(B ^ 2 - (4 * A * C))) / (2 * A)
            txt_RX.Text = Fx1
            txt_RY.Text = fx2
        End If
    End Sub
    ''' <summary>
    ''' Solves a1·x+b1·y=e and a2·x+b2·y=f by eliminating x. Multiplying the first equation by a2
    ''' and the second by a1, then subtracting, gives y·(b1·a2−b2·a1) = e·a2−f·a1.
    ''' </summary>
    Sub Calculate_QSimultaneous()
        'sub for calculating a second degree simultaneous equations
        Dim x, y, Detx, Dety, D, e, f As Double
        ' Check for missing data and replace with 1
        If txt_X1.Text = "" Then txt_X1.Text = "1"
        If txt_Y1.Text = "" Then txt_Y1.Text = "1"
        If txt_E1.Text = "" Then txt_E1.Text = "1"
        If txt_X2.Text = "" Then txt_X2.Text = "1"
        If txt_Y2.Text = "" Then txt_Y2.Text = "1"
        If txt_E2.Text = "" Then txt_E2.Text = "1"

        ' The E boxes are the right-hand sides e and f. Empty boxes were already replaced by "1"
        ' above, so every conversion here reads a filled box.
        Dim a1, a2, b1, b2 As Double
        a1 = txt_X1.Text
        a2 = txt_X2.Text
        b1 = txt_Y1.Text
        b2 = txt_Y2.Text
        e = txt_E1.Text
        f = txt_E2.Text
        ' Identical or parallel coefficient rows (a zero determinant) are rejected at this point.
        If (a1 * b2 = a2 * b1) Then
            MsgBox("Is not a linear Equation")
        Else
            Detx = b1 * a2
            Dety = b2 * a1
            D = (e * a2) - (f * a1)
            ' Worked case x+y=3 and x−y=1: Detx=1, Dety=−1 and D=3−1=2, so y=2/2=1, and then
            ' x=(3−1·1)/1=2.
            y = (D) / (Detx - Dety)
            ' x is recovered from the first equation, or from the second where a1 is zero.
            x = (e - (y * b1)) / a1
            ' a1 and a2 cannot both be zero here, because then a1·b2 = a2·b1 = 0 would have taken
            ' the branch above. When a1 is 0, the Double division on the line before gives a
            ' non-finite value, which this line replaces.
            If a1 = 0 Then x = (f - (y * b2)) / a2
            txt_RX.Text = x
            txt_RY.Text = y
        End If
    End Sub
    ''' <summary>
    ''' Solves the 3×3 system A·X = E by Gaussian elimination with row swaps, then back
    ''' substitution. The arrays use indices 1 to 3 and leave index 0 unused. Empty boxes count as
    ''' 1, the same as in the other solvers.
    ''' </summary>
    Sub Calculate_CSimultaneous()
        Dim A(3, 3), E(3) As Double
        Dim z As Object
        Dim i, j, k As Integer
        Dim R(3, 3), Temp, X(3) As Double
        If txt_X1.Text = "" Then txt_X1.Text = "1"
        If txt_Y1.Text = "" Then txt_Y1.Text = "1"
        If txt_Z1.Text = "" Then txt_Z1.Text = "1"
        If txt_E1.Text = "" Then txt_E1.Text = "1"
        If txt_X2.Text = "" Then txt_X2.Text = "1"
        If txt_Y2.Text = "" Then txt_Y2.Text = "1"
        If txt_Z2.Text = "" Then txt_Z2.Text = "1"
        If txt_E2.Text = "" Then txt_E2.Text = "1"
        If txt_X3.Text = "" Then txt_X3.Text = "1"
        If txt_Y3.Text = "" Then txt_Y3.Text = "1"
        If txt_Z3.Text = "" Then txt_Z3.Text = "1"
        If txt_E3.Text = "" Then txt_E3.Text = "1"
        A(1, 1) = txt_X1.Text
        A(1, 2) = txt_Y1.Text
        A(1, 3) = txt_Z1.Text
        A(2, 1) = txt_X2.Text
        A(2, 2) = txt_Y2.Text
        A(2, 3) = txt_Z2.Text
        A(3, 1) = txt_X3.Text
        A(3, 2) = txt_Y3.Text
        A(3, 3) = txt_Z3.Text
        E(1) = txt_E1.Text
        E(2) = txt_E2.Text
        E(3) = txt_E3.Text
        'Triangulation of matrix A
        For i = 1 To 2
            For j = i + 1 To 3
                ' A zero pivot can only be fixed by swapping with a row whose entry in that column
                ' is non-zero. If both are zero, the next row is tried; after the last row, the
                ' solve is abandoned.
                If (A(j, i) = 0 And A(i, i) = 0) Then
                    ' At j=3 both entries are zero only if every entry of column i from row i down
                    ' is zero. No row can then serve as pivot, and the system has no unique
                    ' solution.
                    If j < 3 Then Continue For
                    MsgBox("Invalid or Inconplete set of equations")
                    Exit Sub
                End If
                ' A zero pivot with a non-zero entry below it is fixed by swapping whole rows,
                ' right-hand sides included.
                If (A(i, i) = 0) Then
                    For k = 1 To 3
                        Temp = A(j, k)
                        A(j, k) = A(i, k)
                        A(i, k) = Temp
                    Next k
                    Temp = E(j)
                    E(j) = E(i)
                    E(i) = Temp
                End If
                ' Example: rows (2,1,1) and (4,3,1) give R=4/2=2, and row 2 becomes (0,1,−1).
                R(j, i) = A(j, i) / A(i, i)
                For k = 1 To 3
                    A(j, k) = A(j, k) - (R(j, i) * A(i, k))
                Next k
                E(j) = E(j) - (R(j, i) * E(i))
            Next j
        Next i
        'Obtain solution
        If (A(3, 3) = 0) Then
            MsgBox("Invalid or Inconplete set of equations")
            Exit Sub
        End If
        X(3) = E(3) / A(3, 3)
        ' Back substitution from row 2 up to row 1. z collects the terms of the variables already
        ' solved. For example, with row 2 equal to (0,2,1|5) and X(3)=3, X(2)=(5−3)/2=1.
        For i = 2 To 1 Step -1
            z = 0
            For j = i + 1 To 3
                z = (z + (A(i, j) * X(j)))
            Next j
            If (A(i, i) = 0) Then
                MsgBox("Invalid or Inconplete set of equations")
                Exit Sub
            End If
            X(i) = (E(i) - z) / A(i, i)
        Next i
        txt_RX.Text = X(1)
        txt_RY.Text = X(2)
        txt_RZ.Text = X(3)
    End Sub

    ''' <summary>
    ''' Cuts an int_width × int_height slice out of a sprite sheet, starting at (Top_X, Top_Y), into
    ''' a new bitmap. The result does not depend on the source after drawing, so the caller may
    ''' dispose the sheet. If anything throws, the Catch leaves the return value as Nothing.
    ''' </summary>
    Function Copy(ByVal srcBitmap As Bitmap, ByVal Top_X As Integer, ByVal Top_Y As Integer) As Bitmap
        Try
            Dim new_Image As Bitmap
            Dim g As Graphics
            Dim portion As New Rectangle(Top_X, Top_Y, int_width, int_height)

            new_Image = New Bitmap(int_width, int_height)
            g = Graphics.FromImage(new_Image)
            g.DrawImage(srcBitmap, 0, 0, portion, GraphicsUnit.Pixel)
            g.Dispose()
            Copy = new_Image

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' apply_style is called in Load after Create_Menu, so the colour reaches the Panel_Menu that
    ''' Create_Menu creates.
    ''' </summary>
    Sub apply_style(ByVal color1 As Color)

        Panel1.BackColor = color1
        Me.BackColor = color1
        Panel_Menu.BackColor = color1
    End Sub

    ''' <summary>
    ''' The skin picks the sprite sheets. Buttons 1 to 16 are added to the form, and button 0 is
    ''' added to Panel1. The loops move the sheet position (X_Horiz, X_Vert) and the screen position
    ''' (Y_Horiz, int_Y) in step, so each button shows the part of the sheet that matches its place.
    ''' </summary>
    Sub Create_Keypad()
        'Sub to create command buttons one each key on keypad
        Dim bmp_Button As Bitmap, bmp_Pressed As Bitmap
        If Curr_Skin = 0 Then
            bmp_Button = New Bitmap(AppPath() & "/Function.gif")
            bmp_Pressed = New Bitmap(AppPath() & "/FunctionPressed.gif")
        ElseIf Curr_Skin = 1 Then
            bmp_Button = New Bitmap(AppPath() & "/Function1.gif")
            bmp_Pressed = New Bitmap(AppPath() & "/FunctionPressed1.gif")
        End If

        ReDim btn_Keypad(16)
        For i = 1 To 16
            btn_Keypad(i) = New PictureButton
            Me.Controls.Add(btn_Keypad(i))
            AddHandler btn_Keypad(i).Click, AddressOf KeyPad_Click
        Next

        btn_Keypad(0) = New PictureButton
        Panel1.Controls.Add(btn_Keypad(0))
        AddHandler btn_Keypad(0).Click, AddressOf KeyPad_Click

        Dim X_Horiz, X_Vert, Y_Horiz As Integer
        int_height = 28
        int_width = 33
        X_Horiz = 197
        X_Vert = 457
        Y_Horiz = 204

        btn_Keypad(0).Visible = True
        btn_Keypad(0).Text = "_lst"
        ' The list-toggle button sits at x 204 in Panel1 and uses a 33×28 slice from (197,457) of
        ' the sheet.
        btn_Keypad(0).Bounds = New Rectangle(Y_Horiz, 2, int_width, int_height)
        btn_Keypad(0).ForeColor = Color.Black
        btn_Keypad(0).BackgroundImage = Copy(bmp_Button, X_Horiz, X_Vert)
        btn_Keypad(0).PressedImage = Copy(bmp_Pressed, X_Horiz, X_Vert)
        btn_Keypad(0).BringToFront()

        'CREATE FIRST LINE
        int_height = 26
        int_width = 52
        X_Horiz = 161
        X_Vert = 1
        Y_Horiz = 3
        Dim int_Y As Integer = 160

        ' The sheet position steps by 53 and wraps past 200. Button 1 uses (161,1), button 2 uses
        ' (214,1), and button 3 wraps to (161,28), while the screen positions stay in one row at x
        ' 3, 56 and 109.
        For i = 1 To 3
            If X_Horiz > 200 Then
                X_Horiz = 161
                X_Vert = X_Vert + 27
            End If
            btn_Keypad(i).Visible = True
            btn_Keypad(i).Text = "btn_" & i

            btn_Keypad(i).Bounds = New Rectangle(Y_Horiz, int_Y, int_width, int_height)
            btn_Keypad(i).ForeColor = Color.Black
            btn_Keypad(i).BackgroundImage = Copy(bmp_Button, X_Horiz, X_Vert)
            btn_Keypad(i).PressedImage = Copy(bmp_Pressed, X_Horiz, X_Vert)

            Y_Horiz = Y_Horiz + 53
            X_Horiz = X_Horiz + 53
        Next


        '*** NUMERIC KEYPAD ***

        'IMAGE DETAILS FOR NUMERIC KEYS
        int_height = 26
        int_width = 38
        X_Horiz = 2
        X_Vert = 511
        Y_Horiz = 3
        int_Y = 188

        ' Six keys per row: the sheet x runs 2, 41, 80, 119, 158, 197, and the next value, 236,
        ' wraps, so buttons 5 to 10 sit at y 188 and 11 to 16 at y 215. Their captions start as 1
        ' to 12 (i−4), and the last three are renamed below.
        For i = 5 To 16

            If X_Horiz > 200 Then
                X_Horiz = 2
                X_Vert = X_Vert + 27
                Y_Horiz = 3
                int_Y = int_Y + 27
            End If
            btn_Keypad(i).Visible = True
            btn_Keypad(i).Text = i - 4
            btn_Keypad(i).Bounds = New Rectangle(Y_Horiz, int_Y, int_width, int_height)
            btn_Keypad(i).ForeColor = Color.Black
            btn_Keypad(i).BackgroundImage = Copy(bmp_Button, X_Horiz, X_Vert)
            btn_Keypad(i).PressedImage = Copy(bmp_Pressed, X_Horiz, X_Vert)
            X_Horiz = X_Horiz + 39
            Y_Horiz = Y_Horiz + 39
        Next

        ' The menu button's image comes from a second sheet, so the bitmaps are reloaded before
        ' button 4 is cut.
        If Curr_Skin = 0 Then
            bmp_Button = New Bitmap(AppPath() & "/MxCalc_Potrait.gif")
            bmp_Pressed = New Bitmap(AppPath() & "/MxCalc_PotraitPressed.gif")
        ElseIf Curr_Skin = 1 Then
            bmp_Button = New Bitmap(AppPath() & "/MxCalc_Potrait1.gif")
            bmp_Pressed = New Bitmap(AppPath() & "/MxCalc_PotraitPressed1.gif")
        End If

        'MODE BUTTONS
        int_height = 26
        int_width = 73
        X_Horiz = 164
        X_Vert = 43
        Y_Horiz = 163

        btn_Keypad(4).Visible = True
        btn_Keypad(4).Text = "btn_Menu"
        btn_Keypad(4).Bounds = New Rectangle(Y_Horiz, 160, int_width, int_height)
        btn_Keypad(4).ForeColor = Color.Black
        btn_Keypad(4).BackgroundImage = Copy(bmp_Button, X_Horiz, X_Vert)
        btn_Keypad(4).PressedImage = Copy(bmp_Pressed, X_Horiz, X_Vert)

        ' Keys 14 to 16 are relabelled "0", "." and "+/-", so keys 5 to 13 keep the captions "1"
        ' to "9". KeyPad_Click and Key_BoardClick match on these captions.
        btn_Keypad(14).Text = "0"
        btn_Keypad(15).Text = "."
        btn_Keypad(16).Text = "+/-"

    End Sub
    ''' <summary>
    ''' Dispatches on the clicked button's caption. While the menu panel is visible, every key
    ''' except btn_Menu is ignored, and any exception from a handler is absorbed by the empty Catch.
    ''' </summary>
    Private Sub KeyPad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim btn_Click As PictureButton, str_Caption As String
            btn_Click = CType(sender, PictureButton)
            str_Caption = btn_Click.Text

            Select Case str_Caption
                Case "btn_Menu"
                    ' Menu images are cut only on the first open. After that only the panel is
                    ' repositioned and shown.
                    If bool_Menu = False Then
                        Load_buttons()
                    End If
                    Set_Location_Menu()
                    Panel_Menu.Visible = True
                Case "btn_1"
                    If Panel_Menu.Visible = False Then
                        Calculate()
                    End If
                Case "btn_2"
                    If Panel_Menu.Visible = False Then
                        Clear()
                        txt_X1.Focus()
                    End If
                Case "btn_3"
                    If Panel_Menu.Visible = False Then
                        Delete()
                    End If
                Case "_lst"
                    If Panel_Menu.Visible = False Then
                        If lst_Functions.Visible = True Then
                            lst_Functions.Visible = False
                        Else
                            lst_Functions.Visible = True
                        End If
                    End If

                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", ".", "+/-"
                    If Panel_Menu.Visible = False Then
                        Key_BoardClick(btn_Click.Text)
                    End If
            End Select


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Types into whichever Panel1 text box has focus. Nothing happens while a result box is
    ''' focused.
    ''' </summary>
    Sub Key_BoardClick(ByVal btn_text As String)
        Dim con As Control
        If txt_RX.Focused = True Or txt_RY.Focused = True Or txt_RZ.Focused = True Then
        Else
            For Each con In Panel1.Controls
                If TypeOf con Is TextBox And con.Focused = True Then
                    Dim txt As TextBox = CType(con, TextBox)
                    If btn_text = "." Then
                        ' A second decimal point is refused. InStr returns 0 when the text has no
                        ' ".".
                        If InStr(txt.Text, ".") <= 0 Then
                            txt.SelectedText = btn_text
                        End If
                    ElseIf btn_text = "+/-" Then
                        ' Any "-" in the text makes InStr non-zero. Substring(1) then drops the
                        ' first character, so "-12" becomes "12", while "5" becomes "-5". The
                        ' caret is moved to the end in both cases.
                        If InStr(txt.Text, "-") Then
                            txt.Text = txt.Text.Substring(1)
                            txt.Select(txt.Text.Length, 0)
                        Else
                            txt.Text = "-" & txt.Text
                            txt.Select(txt.Text.Length, 0)
                        End If
                    Else
                        txt.SelectedText = btn_text
                    End If
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Keypad and menu controls are built before styling and layout, because apply_style and
    ''' Set_Location_Solver_NumericPad touch them.
    ''' </summary>
    Private Sub Equation_Solver_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Create_Keypad()
        Create_Menu()
        If Curr_Skin = 0 Then
            apply_style(System.Drawing.Color.FromArgb(82, 118, 135))
        ElseIf Curr_Skin = 1 Then
            apply_style(System.Drawing.Color.FromArgb(128, 128, 128))
        End If
        ' And binds tighter than Or, so this tests (294×240) or (214×320). Device_Type 1 keeps a
        ' normal window, and the sizes on the next branch give Device_Type 2 and maximise the
        ' form. Any other size skips Load_Images and leaves Device_Type unchanged.
        If (Me.Height = 294) And (Me.Width = 240) Or (Me.Height = 214 And Me.Width = 320) Then
            Me.WindowState = FormWindowState.Normal
            Device_Type = 1
            Load_Images()
        ElseIf (Me.Height = 240) And (Me.Width = 240) Or ((Me.Height = 240) And (Me.Width = 214)) Or Me.Height = 214 And Me.Width = 240 Then
            Me.WindowState = FormWindowState.Maximized
            Device_Type = 2
            Load_Images()
        End If
        ' Selecting index 0 raises SelectedIndexChanged, which shows the quadratic layout.
        ' bool_Initialize is set last so Resize events raised by the WindowState change above are
        ' ignored.
        lst_Functions.SelectedIndex = 0
        bool_Initialize = True
    End Sub

    ''' <summary>
    ''' Wider than tall clears bool_Ptrt, and taller than wide sets it. On a square screen the
    ''' earlier value stays. Layout is applied in all three cases.
    ''' </summary>
    Sub Load_Images()
        Try

            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                bool_Ptrt = False
                Set_Location_Solver_NumericPad()
            ElseIf System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width < (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) Then
                bool_Ptrt = True
                Set_Location_Solver_NumericPad()
            Else
                Set_Location_Solver_NumericPad()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Moves only the existing keypad buttons. Device_Type 1 moves just the numeric keys. A
    ''' Device_Type other than 1 or 2 moves nothing.
    ''' </summary>
    Private Sub Set_Location_Solver_NumericPad()
        Dim int_Horiz, int_Vert, int_elmnt As Integer
        Select Case Device_Type
            Case 1
                If bool_Ptrt Then
                    'do this processing to adjust buttons if orientation is portrait

                    int_Horiz = 3
                    int_Vert = 188
                    ' Portrait: x steps 3, 42, ..., 198 and then 237 wraps, giving two rows of six
                    ' at y 188 and 215.
                    For int_elmnt = 5 To 16
                        If int_Horiz > 234 Then
                            int_Horiz = 3
                            int_Vert = int_Vert + 27
                        End If
                        btn_Keypad(int_elmnt).Top = int_Vert
                        btn_Keypad(int_elmnt).Left = int_Horiz
                        int_Horiz = int_Horiz + 39
                    Next
                Else
                    int_Horiz = 242
                    int_Vert = 40
                    ' Landscape: x 242 and 281, then 320 wraps to 240, so the keys form two-wide
                    ' columns. The first row is at x 242 and 281 and each later row at x 240 and
                    ' 279, stepping down 28 from y 40.
                    For int_elmnt = 5 To 16
                        If int_Horiz > 282 Then
                            int_Horiz = 240
                            int_Vert = int_Vert + 28
                        End If
                        btn_Keypad(int_elmnt).Top = int_Vert
                        btn_Keypad(int_elmnt).Left = int_Horiz
                        int_Horiz = int_Horiz + 39
                    Next
                End If
            Case 2
                'Normal layout for premium screen
                int_Horiz = 3
                int_Vert = 158
                For int_elmnt = 1 To 3
                    btn_Keypad(int_elmnt).Top = int_Vert
                    btn_Keypad(int_elmnt).Left = int_Horiz
                    int_Horiz = int_Horiz + 53
                Next

                int_Vert = 158
                int_Horiz = 163
                btn_Keypad(4).Top = int_Vert
                btn_Keypad(4).Left = int_Horiz

                '****NUMERIC KEYPAD****

                int_Horiz = 3
                int_Vert = 186
                For int_elmnt = 5 To 16
                    If int_Horiz > 234 Then
                        int_Horiz = 3
                        int_Vert = int_Vert + 27
                    End If
                    btn_Keypad(int_elmnt).Top = int_Vert
                    btn_Keypad(int_elmnt).Left = int_Horiz
                    int_Horiz = int_Horiz + 39
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Builds a hidden panel holding thirteen blank menu buttons. Their images and captions are set
    ''' later by Load_buttons.
    ''' </summary>
    Sub Create_Menu()

        ' CREATE MENU PICTUREBOX
        Panel_Menu = New Panel()
        Panel_Menu.Bounds = New Rectangle(1, 2, 230, 200)
        Me.Controls.Add(Panel_Menu)
        Panel_Menu.BringToFront()



        'CREATE BUTTON ARRAY CONTROL 
        Dim k As Integer = New Integer
        ReDim Menubtn(12)
        For k = 0 To 12
            Menubtn(k) = New PictureButton
            Panel_Menu.Controls.Add(Menubtn(k))
            AddHandler Menubtn(k).Click, AddressOf Menu_Click
        Next

        Panel_Menu.Visible = False

    End Sub
    ''' <summary>
    ''' Cuts each menu button's image from the spot on the Menu sheet that matches its own bounds,
    ''' so the panel shows the sheet as one picture. It runs once, guarded by bool_Menu in
    ''' KeyPad_Click.
    ''' </summary>
    Sub Load_buttons()


        Dim bmp_Button As Bitmap, bmp_Pressed As Bitmap
        If Curr_Skin = 0 Then
            bmp_Button = New Bitmap(AppPath() & "/Menu.gif")
            bmp_Pressed = New Bitmap(AppPath() & "/Menu_Pressed.gif")
        ElseIf Curr_Skin = 1 Then
            bmp_Button = New Bitmap(AppPath() & "/Menu1.gif")
            bmp_Pressed = New Bitmap(AppPath() & "/Menu_Pressed1.gif")
        End If
        Dim X_Horiz, X_Vert, int_Y As Integer
        Dim txt As String

        int_height = 50
        int_width = 77

        X_Horiz = 0
        X_Vert = 0
        Dim i As Integer
        txt = "Menu_"
        '**** 1ST Line ****

        For i = 0 To 8
            If X_Horiz > 230 Then
                X_Horiz = 0
                X_Vert = X_Vert + 50

            End If
            Menubtn(i).Visible = True
            Menubtn(i).Text = txt & i
            Menubtn(i).Bounds = New Rectangle(X_Horiz, X_Vert, int_width, int_height)
            Menubtn(i).ForeColor = Color.Black
            Menubtn(i).BackgroundImage = Copy(bmp_Button, X_Horiz, X_Vert)
            Menubtn(i).PressedImage = Copy(bmp_Pressed, X_Horiz, X_Vert)
            X_Horiz = X_Horiz + 77
        Next

        '**** SECOND LINE ****
        int_height = 50
        int_width = 58
        X_Horiz = 0
        X_Vert = 150

        ' Buttons 9 to 12 form a fourth row of 58-wide buttons at y 150, x 0, 58, 116 and 174.
        For i = 9 To 12

            Menubtn(i).Visible = True
            Menubtn(i).Text = txt & i
            Menubtn(i).Bounds = New Rectangle(X_Horiz, X_Vert, int_width, int_height)
            Menubtn(i).ForeColor = Color.Black
            Menubtn(i).BackgroundImage = Copy(bmp_Button, X_Horiz, X_Vert)
            Menubtn(i).PressedImage = Copy(bmp_Pressed, X_Horiz, X_Vert)
            X_Horiz = X_Horiz + 58
        Next

        ' The sheets can be disposed because Copy has already drawn every slice into its own
        ' bitmap.
        If bmp_Button IsNot Nothing Then bmp_Button.Dispose()
        If bmp_Pressed IsNot Nothing Then bmp_Pressed.Dispose()
        bool_Menu = True
        Panel_Menu.Visible = False

    End Sub

    ''' <summary>
    ''' Menu_0 to Menu_7 set the shared Category and bool_EqSolve and then close this form, or for
    ''' Menu_6 open the currency form. Menu_8 only sets Category and hides the panel. Menu_9 to
    ''' Menu_11 open a form or show a message and hide the panel. Any other caption just hides the
    ''' panel.
    ''' </summary>
    Private Sub Menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim btn_Click As PictureButton, str_Caption As String
        btn_Click = CType(sender, PictureButton)
        str_Caption = btn_Click.Text

        Select Case str_Caption
            Case "Menu_0"
                Category = 1
                bool_EqSolve = True
                Me.Close()
                Exit Sub
            Case "Menu_1"
                Category = 2
                bool_EqSolve = True
                Me.Close()
                Exit Sub
            Case "Menu_2"
                Category = 3
                bool_EqSolve = True
                Me.Close()
                Exit Sub
            Case "Menu_3"
                Category = 5
                bool_EqSolve = True
                Me.Close()
                Exit Sub
            Case "Menu_4"
                Category = 4
                bool_EqSolve = True
                Me.Close()
                Exit Sub
            Case "Menu_5"
                Category = 6
                bool_EqSolve = True
                Me.Close()
                Exit Sub
            Case "Menu_6"
                Category = 8
                bool_EqSolve = False
                mnu_Currency_Click()
                Exit Sub
            Case "Menu_7"
                Category = 7
                bool_EqSolve = True
                Me.Close()
                Exit Sub
            Case "Menu_8"
                Category = 9
            Case "Menu_9"
                mnu_Preferences_Click()
                Panel_Menu.Visible = False
                Exit Sub
            Case "Menu_10"
                mnu_register_Click()
                Panel_Menu.Visible = False
                Exit Sub
            Case "Menu_11"
                MsgBox("Please read Usermanual available with the application")
                Panel_Menu.Visible = False
                Exit Sub
            Case "Menu_12"
            Case Else
        End Select
        Panel_Menu.Visible = False
    End Sub

    ''' <summary>
    ''' Connects Initialize_App only if it is not already connected, then opens Webmoney and closes
    ''' this form.
    ''' </summary>
    Private Sub mnu_Currency_Click()
        If Not (Initialize_App.Connected) Then
            Initialize_App.Connect()
        End If
        Dim frmCurr As New Webmoney
        frmCurr.Show()
        Me.Close()
    End Sub
    Private Sub mnu_Preferences_Click()
        Dim prfrn As New Preferences
        prfrn.Show()
    End Sub
    Private Sub mnu_register_Click()
        Dim register As New frmLicense
        register.Show()
    End Sub

    ''' <summary>
    ''' Re-lays out the keypad only after Load has finished and only at the two form sizes Load
    ''' treats as Device_Type 1. A square screen changes nothing.
    ''' </summary>
    Private Sub Equation_Solver_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            If bool_Initialize = False Then
                Exit Sub
            End If
            If ((Me.Height = 294) And (Me.Width = 240)) Or (Me.Height = 214 And Me.Width = 320) Then
                If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                    bool_Ptrt = False
                    Set_Location_Solver_NumericPad()
                ElseIf System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width < (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) Then
                    bool_Ptrt = True
                    Set_Location_Solver_NumericPad()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Draws a two-pixel outline from a pair of nested rectangles, then two double white lines
    ''' across the panel at y 120 and y 148. One pen is reused by changing its colour.
    ''' </summary>
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        Dim pen As New Pen(System.Drawing.Color.FromArgb(197, 240, 123))
        Dim gr As Graphics = e.Graphics
        gr.DrawRectangle(pen, 2, 4, 198, 22)
        gr.DrawRectangle(pen, 3, 5, 196, 20)
        pen.Color = Color.White
        gr.DrawLine(pen, 3, 120, 235, 120)
        gr.DrawLine(pen, 3, 121, 235, 121)
        gr.DrawLine(pen, 3, 148, 235, 148)
        gr.DrawLine(pen, 3, 149, 235, 149)
        pen.Dispose()
    End Sub

    Private Sub Equation_Solver_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim Font_Arial1, Font_Arial As Font
        Font_Arial1 = New System.Drawing.Font("Arial", 14, System.Drawing.FontStyle.Bold)
        Font_Arial = New System.Drawing.Font("Arial", 12, System.Drawing.FontStyle.Bold)
        Dim background_brush As New SolidBrush(Me.BackColor)
        Dim graph As Graphics = e.Graphics
        ' In portrait the gray title is drawn lower, at y 255. The same 12-point text is then
        ' drawn in the form's back colour at y 191, where the landscape branch draws its title, so
        ' it matches the background there.
        If bool_Ptrt = True Then
            graph.DrawString("Equation Solver", Font_Arial1, New SolidBrush(Color.FromArgb(128, 128, 128)), 55, 255)

            graph.DrawString("Equation Solver", Font_Arial, background_brush, 55, 191)
        Else
            graph.DrawString("Equation Solver", Font_Arial, New SolidBrush(Color.FromArgb(128, 128, 128)), 55, 191)
        End If
        background_brush.Dispose()

    End Sub

    ''' <summary>
    ''' Places the menu panel for the current Device_Type and orientation. Other Device_Type values
    ''' leave it where it is.
    ''' </summary>
    Private Sub Set_Location_Menu()

        Try
            Select Case Device_Type
                Case 1
                    If bool_Ptrt Then
                        Panel_Menu.Top = 43
                        Panel_Menu.Left = 5
                    Else
                        'Normal layout for Handheld
                        Panel_Menu.Top = 1
                        Panel_Menu.Left = 2

                    End If
                Case 2
                    'Normal layout for premium screen
                    Panel_Menu.Top = 38
                    Panel_Menu.Left = 6

            End Select
        Catch ex As Exception
        End Try
    End Sub


End Class

' Lays out the form's PictureButton array for square, portrait and landscape screens, and handles
' the menu, edit and memory keys plus a few arithmetic helpers. Each button's normal and pressed
' images are cut by Copy from a full-screen skin bitmap at the same coordinates as the button's
' on-screen bounds (for the function keys, at separate source coordinates). Copy reads the shared
' int_Width and int_Height fields, so every layout step sets those fields before it calls Copy.
' After placing pbtn(12) to pbtn(41), each layout method sets the orientation flags and then calls
' Apply_FormStyle, Set_Location_Menu and Set_location_K in that order. The memory keys keep the
' stored value as text in strmem.
Partial Public Class MxCalcSE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches on the clicked button's Text, "Menu_0" to "Menu_12". "Menu_12" runs nothing and
    ''' only closes the panel. The tip and unit converter entries hide the twelve function buttons
    ''' before opening. If a handler throws, control jumps to the Catch, so Panel_Menu stays
    ''' visible.
    ''' </summary>
    Private Sub Menu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim pbtn As PictureButton = CType(sender, PictureButton)
            Select Case pbtn.Text
                Case "Menu_0"
                    mnu_Math_Click()
                Case "Menu_1"
                    mnu_Trig_Click()
                Case "Menu_2"
                    mnu_Hyp_Click()
                Case "Menu_3"
                    mnu_Statistics_Click()
                Case "Menu_4"
                    mnu_Finance_Click()
                Case "Menu_5"
                    Hide_FunctionButton()
                    mnu_Tip_Click()
                Case "Menu_6"
                    mnu_CurrencyConverter_Click()
                Case "Menu_7"
                    Hide_FunctionButton()
                    mnu_UnitConverter_Click()
                Case "Menu_8"
                    mnu_EquationSolver_Click()
                Case "Menu_9"
                    mnu_Preferences_Click()
                Case "Menu_10"
                    mnu_register_Click()
                Case "Menu_11"
                    Dim obj As New ProcessInfo
                    obj.Help()
                Case "Menu_12"
            End Select
            Panel_Menu.Visible = False
        Catch ex As Exception
            ex.Message.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Places function buttons pbtn(0) to pbtn(11), labelled from arr, which must hold at least 12
    ''' entries. X and Y walk the skin image, while curLeft and curTop walk the screen. Both wrap
    ''' together whenever X passes 161. With _x = 4, X runs 4, 44, 84, 124 and then 164, which
    ''' wraps, so each row holds four buttons and the rows step down by 27.
    ''' </summary>
    Public Sub Potrait_Function_Button(ByVal _x As Integer, ByVal _y As Integer, ByVal _width As Integer, ByVal _height As Integer, ByVal left As Integer, ByVal top As Integer, ByVal arr() As String)
        Dim bmp, bmp1 As Bitmap
        If Curr_Skin = 0 Then
            bmp = New Bitmap(AppPath() & "/Function.gif")
            bmp1 = New Bitmap(AppPath() & "/FunctionPressed.gif")
        ElseIf Curr_Skin = 1 Then
            bmp = New Bitmap(AppPath() & "/Function1.gif")
            bmp1 = New Bitmap(AppPath() & "/FunctionPressed1.gif")
        End If
        Dim X As Integer = _x
        Dim Y As Integer = _y
        Dim curLeft As Integer = left
        Dim curTop As Integer = top
        ' Image slices are always 38 by 26, whatever _width and _height are given for the
        ' on-screen bounds.
        int_Width = 38
        int_Height = 26
        For i As Integer = 0 To 11
            If X > 161 Then
                X = _x
                Y = Y + 27
                curLeft = left
                curTop = curTop + 27
            End If
            pbtn(i).Visible = True
            pbtn(i).Text = arr(i)
            pbtn(i).Bounds = New Rectangle(curLeft, curTop, _width, _height)
            pbtn(i).ForeColor = Color.Black
            pbtn(i).BackgroundImage = Copy(bmp, X, Y)
            pbtn(i).PressedImage = Copy(bmp1, X, Y)
            pbtn(i).Refresh()
            X = X + 40
            curLeft = curLeft + 40
        Next
    End Sub
    Public Sub Hide_FunctionButton()
        For num As Integer = 0 To 11
            pbtn(num).Visible = False
        Next
    End Sub
    ''' <summary>
    ''' Unlike the portrait version, the screen position and the image position wrap independently.
    ''' With left = 4 the screen wraps once curLeft reaches 324 (eight buttons per row), while with
    ''' _x = 4 the image still wraps every four. One screen row is therefore cut from two image
    ''' rows.
    ''' </summary>
    Public Sub LandScape_Function_Button(ByVal _x As Integer, ByVal _y As Integer, ByVal _width As Integer, ByVal _height As Integer, ByVal left As Integer, ByVal top As Integer, ByVal arr() As String)
        Dim bmp, bmp1 As Bitmap
        If Curr_Skin = 0 Then
            bmp = New Bitmap(AppPath() & "/Function.gif")
            bmp1 = New Bitmap(AppPath() & "/FunctionPressed.gif")
        ElseIf Curr_Skin = 1 Then
            bmp = New Bitmap(AppPath() & "/Function1.gif")
            bmp1 = New Bitmap(AppPath() & "/FunctionPressed1.gif")
        End If
        Dim X As Integer = _x
        Dim Y As Integer = _y
        Dim curLeft As Integer = left
        Dim curTop As Integer = top
        int_Width = 38
        int_Height = 26
        For i As Integer = 0 To 11
            ' Screen wrap; it is kept separate from the image wrap below.
            If curLeft > 317 Then
                curLeft = left
                curTop = curTop + 27
            End If
            If X > 161 Then
                X = _x
                Y = Y + 27
            End If
            pbtn(i).Visible = True
            pbtn(i).Text = arr(i)
            pbtn(i).Bounds = New Rectangle(curLeft, curTop, _width, _height)
            pbtn(i).ForeColor = Color.Black
            pbtn(i).BackgroundImage = Copy(bmp, X, Y)
            pbtn(i).PressedImage = Copy(bmp1, X, Y)
            pbtn(i).Refresh()
            X = X + 40
            curLeft = curLeft + 40
        Next
    End Sub
    ''' <summary>
    ''' Square-screen layout using the Square skin images. It matches Potrait except for shorter
    ''' rows: the MID row is 19 high at Y 124, and the keypad keys are 23 high, stepping 24 apart
    ''' from Y 144.
    ''' </summary>
    Public Sub Square()
        Try
            Dim bmp, bmp1 As Bitmap
            If Curr_Skin = 0 Then
                bmp = New Bitmap(AppPath() & "/SquareNormal.gif")
                bmp1 = New Bitmap(AppPath() & "/SquarePressed.gif")
            ElseIf Curr_Skin = 1 Then
                bmp = New Bitmap(AppPath() & "/SquareNormal1.gif")
                bmp1 = New Bitmap(AppPath() & "/SquarePressed1.gif")
            End If
            int_Height = 26
            int_Width = 38
            Dim X As Integer = 164
            Dim Y As Integer = 70
            Dim name As String = "OTH"
            ' OTH buttons 12 to 15: X goes 164, 201, then 238, which wraps, so the four buttons
            ' form two rows of two, at Y 70 and Y 97.
            For i As Integer = 12 To 15
                If X > 237 Then
                    X = 164
                    Y = Y + 27
                End If
                pbtn(i).Visible = True
                pbtn(i).Text = name & i
                pbtn(i).Bounds = New Rectangle(X, Y, int_Width, int_Height)
                pbtn(i).ForeColor = Color.Black
                pbtn(i).BackgroundImage = Copy(bmp, X, Y)
                pbtn(i).PressedImage = Copy(bmp1, X, Y)
                X = X + 37
            Next
            int_Height = 19
            int_Width = 45
            X = 4
            Y = 124
            name = "MID"
            ' Five MID buttons in a single row, at X 4, 51, 98, 145 and 192; no wrap is needed.
            For i As Integer = 16 To 20
                pbtn(i).Visible = True
                pbtn(i).Text = name & i
                pbtn(i).Bounds = New Rectangle(X, Y, int_Width, int_Height)
                pbtn(i).ForeColor = Color.Black
                pbtn(i).BackgroundImage = Copy(bmp, X, Y)
                pbtn(i).PressedImage = Copy(bmp1, X, Y)
                X = X + 47
            Next
            int_Width = 45
            int_Height = 23
            X = 4
            Y = 144
            ' Twenty keypad keys labelled from arr_String(0) to arr_String(19). X passes 237 after
            ' the fifth key (239), so the keys form four rows of five.
            For i As Integer = 21 To 40
                If X > 237 Then
                    X = 4
                    Y = Y + 24
                End If
                pbtn(i).Visible = True
                pbtn(i).Text = arr_String(i - 21)
                pbtn(i).Bounds = New Rectangle(X, Y, int_Width, int_Height)
                pbtn(i).ForeColor = Color.Black
                pbtn(i).BackgroundImage = Copy(bmp, X, Y)
                pbtn(i).PressedImage = Copy(bmp1, X, Y)
                X = X + 47
            Next
            int_Height = 26
            int_Width = 73
            X = 164
            Y = 43
            ' MENU button spanning the area to the right of the display.
            pbtn(41).Visible = True
            pbtn(41).Text = "MENU"
            pbtn(41).Bounds = New Rectangle(X, Y, int_Width, int_Height)
            pbtn(41).ForeColor = Color.Black
            pbtn(41).BackgroundImage = Copy(bmp, X, Y)
            pbtn(41).PressedImage = Copy(bmp1, X, Y)
            ' The orientation flags are set before the style and location calls, which run last.
            txtVal.Width = 236
            bool_Ptrt = True
            bool_Potrait = True
            Apply_FormStyle()
            Set_Location_Menu()
            Set_location_K()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Portrait layout. It is the same sequence as Square, but the MID row is 26 high at Y 125, and
    ''' the keypad keys are 33 high, stepping 35 apart from Y 154.
    ''' </summary>
    Public Sub Potrait()
        Try
            Dim bmp, bmp1 As Bitmap
            If Curr_Skin = 0 Then
                bmp = New Bitmap(AppPath() & "/MxCalc_Potrait.gif")
                bmp1 = New Bitmap(AppPath() & "/MxCalc_PotraitPressed.gif")
            ElseIf Curr_Skin = 1 Then
                bmp = New Bitmap(AppPath() & "/MxCalc_Potrait1.gif")
                bmp1 = New Bitmap(AppPath() & "/MxCalc_PotraitPressed1.gif")
            End If
            int_Height = 26
            int_Width = 38
            Dim X As Integer = 164
            Dim Y As Integer = 70
            Dim name As String = "OTH"
            ' X goes 164, 201, then 238, which wraps, giving two OTH buttons per row at Y 70 and Y
            ' 97.
            For i As Integer = 12 To 15
                If X > 237 Then
                    X = 164
                    Y = Y + 27
                End If
                pbtn(i).Visible = True
                pbtn(i).Text = name & i
                pbtn(i).Bounds = New Rectangle(X, Y, int_Width, int_Height)
                pbtn(i).ForeColor = Color.Black
                pbtn(i).BackgroundImage = Copy(bmp, X, Y)
                pbtn(i).PressedImage = Copy(bmp1, X, Y)
                X = X + 37
            Next
            int_Height = 26
            int_Width = 45
            X = 4
            Y = 125
            name = "MID"
            For i As Integer = 16 To 20
                pbtn(i).Visible = True
                pbtn(i).Text = name & i
                pbtn(i).Bounds = New Rectangle(X, Y, int_Width, int_Height)
                pbtn(i).ForeColor = Color.Black
                pbtn(i).BackgroundImage = Copy(bmp, X, Y)
                pbtn(i).PressedImage = Copy(bmp1, X, Y)
                X = X + 47
            Next
            int_Width = 45
            int_Height = 33
            X = 4
            Y = 154
            ' Five keys per row over four rows, cut from the portrait skin at the same
            ' coordinates.
            For i As Integer = 21 To 40
                If X > 237 Then
                    X = 4
                    Y = Y + 35
                End If
                pbtn(i).Visible = True
                pbtn(i).Text = arr_String(i - 21)
                pbtn(i).Bounds = New Rectangle(X, Y, int_Width, int_Height)
                pbtn(i).ForeColor = Color.Black
                pbtn(i).BackgroundImage = Copy(bmp, X, Y)
                pbtn(i).PressedImage = Copy(bmp1, X, Y)
                X = X + 47
            Next
            int_Height = 26
            int_Width = 73
            X = 164
            Y = 43
            pbtn(41).Visible = True
            pbtn(41).Text = "MENU"
            pbtn(41).Bounds = New Rectangle(X, Y, int_Width, int_Height)
            pbtn(41).ForeColor = Color.Black
            pbtn(41).BackgroundImage = Copy(bmp, X, Y)
            pbtn(41).PressedImage = Copy(bmp1, X, Y)
            txtVal.Width = 236
            bool_Ptrt = True
            bool_Potrait = True
            Apply_FormStyle()
            Set_Location_Menu()
            Set_location_K()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Background colour per skin. Any Curr_Skin value other than 0 or 1 leaves BackColor as it
    ''' was.
    ''' </summary>
    Public Sub Apply_FormStyle()
        If Curr_Skin = 0 Then
            Me.BackColor = Color.FromArgb(82, 118, 135)
        ElseIf Curr_Skin = 1 Then
            Me.BackColor = Color.FromArgb(128, 128, 128)
        End If

    End Sub
    ''' <summary>
    ''' Landscape layout: OTH 12 and 13 are hidden, and 14 and 15 sit side by side at the top. MID
    ''' starts at Y 45 and the keypad at Y 74, each at the same size as in portrait. MENU sits at
    ''' the top right.
    ''' </summary>
    Public Sub Landscape()
        Try
            Dim bmp, bmp1 As Bitmap
            If Curr_Skin = 0 Then
                bmp = New Bitmap(AppPath() & "/LandScape_Normal.gif")
                bmp1 = New Bitmap(AppPath() & "/LandScape_Pressed.gif")
            ElseIf Curr_Skin = 1 Then
                bmp = New Bitmap(AppPath() & "/LandScape_Normal1.gif")
                bmp1 = New Bitmap(AppPath() & "/LandScape_Pressed1.gif")
            End If
            int_Height = 20
            int_Width = 38
            Dim name As String = "OTH"
            pbtn(12).Visible = False
            pbtn(13).Visible = False
            pbtn(14).Visible = True
            pbtn(14).Text = name & "14"
            pbtn(14).Bounds = New Rectangle(240, 22, int_Width, int_Height)
            pbtn(14).ForeColor = Color.Black
            ' The image is cut at the same fixed point as the bounds, so the button matches the
            ' skin pixels behind it.
            pbtn(14).BackgroundImage = Copy(bmp, 240, 22)
            pbtn(14).PressedImage = Copy(bmp1, 240, 22)
            pbtn(15).Visible = True
            pbtn(15).Text = name & "15"
            pbtn(15).Bounds = New Rectangle(280, 22, int_Width, int_Height)
            pbtn(15).ForeColor = Color.Black
            pbtn(15).BackgroundImage = Copy(bmp, 280, 22)
            pbtn(15).PressedImage = Copy(bmp1, 280, 22)
            int_Height = 26
            int_Width = 45
            Dim X As Integer = 4
            Dim Y As Integer = 45
            name = "MID"
            For i As Integer = 16 To 20
                pbtn(i).Visible = True
                pbtn(i).Text = name & i
                pbtn(i).Bounds = New Rectangle(X, Y, int_Width, int_Height)
                pbtn(i).ForeColor = Color.Black
                pbtn(i).BackgroundImage = Copy(bmp, X, Y)
                pbtn(i).PressedImage = Copy(bmp1, X, Y)
                pbtn(i).Refresh()
                X = X + 47
            Next
            int_Width = 45
            int_Height = 33
            X = 4
            Y = 74
            ' Twenty keys, five per row, because X wraps after 239. Rows are 35 apart starting at
            ' Y 74.
            For i As Integer = 21 To 40
                If X > 237 Then
                    X = 4
                    Y = Y + 35
                End If
                pbtn(i).Visible = True
                pbtn(i).Text = arr_String(i - 21)
                pbtn(i).Bounds = New Rectangle(X, Y, int_Width, int_Height)
                pbtn(i).ForeColor = Color.Black
                pbtn(i).BackgroundImage = Copy(bmp, X, Y)
                pbtn(i).PressedImage = Copy(bmp1, X, Y)
                pbtn(i).Refresh()
                X = X + 47
            Next
            int_Height = 20
            int_Width = 78
            X = 240
            Y = 1
            pbtn(41).Visible = True
            pbtn(41).Text = "MENU"
            pbtn(41).Bounds = New Rectangle(X, Y, int_Width, int_Height)
            pbtn(41).ForeColor = Color.Black
            pbtn(41).BackgroundImage = Copy(bmp, X, Y)
            pbtn(41).PressedImage = Copy(bmp1, X, Y)
            txtVal.Width = 236
            ' bool_Ptrt is cleared here, while Square and Potrait set it.
            bool_Ptrt = False
            bool_LandScape = True
            Apply_FormStyle()
            Set_Location_Menu()
            Set_location_K()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns a new int_Width by int_Height bitmap holding the part of srcBitmap whose top-left
    ''' corner is at (Top_X, Top_Y), drawn at the origin. For example, with int_Width 45 and
    ''' int_Height 33, the point (4, 154) copies source pixels 4 to 48 across and 154 to 186 down.
    ''' If an error occurs, the function returns Nothing.
    ''' </summary>
    Public Function Copy(ByVal srcBitmap As Bitmap, ByVal Top_X As Integer, ByVal Top_Y As Integer) As Bitmap
        Try
            Dim section As New Rectangle(Top_X, Top_Y, int_Width, int_Height)
            Dim bmp As New Bitmap(int_Width, int_Height)
            Dim g As Graphics = Graphics.FromImage(bmp)
            g.DrawImage(srcBitmap, 0, 0, section, GraphicsUnit.Pixel)
            Return bmp
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' When Panel3 is showing, only the converter's From and To fields are cleared. Otherwise the
    ''' main display and the tip inputs are cleared, and the tip picture is reset to the form-level
    ''' bmp1 and hidden.
    ''' </summary>
    Private Sub Clear_Click()
        Try
            If Panel3.Visible Then
                txt_From.Text = ""
                txt_To.Text = ""
            Else
                txtVal.Text = ""
                txt_Percent.Text = ""
                txt_Person.Text = ""
                txt_tip = ""
                Me.Refresh()
                Pic_TipTxt.Image = bmp1
                Pic_TipTxt.Visible = False
            End If
        Catch : End Try
    End Sub
    ''' <summary>
    ''' Backspace behaviour: deletes the character before the caret, or the one after it when the
    ''' caret is at position 0. For example, "123" with the caret at 2 selects the "2" and leaves
    ''' "13". When a single character is left, the tip fields are cleared too.
    ''' </summary>
    Private Sub Delete_Click()
        Try
            If Len(txtVal.Text) > 0 Then
                If Len(txtVal.Text) = 1 Then
                    txt_Person.Text = ""
                    txt_Percent.Text = ""
                    txt_tip = ""
                    Me.Refresh()
                    Pic_TipTxt.Image = bmp1
                    Pic_TipTxt.Visible = False
                End If
                If txtVal.SelectionStart > 0 Then
                    txtVal.Select(txtVal.SelectionStart - 1, 1)
                    txtVal.SelectedText = ""
                    ' varvalue is reloaded from strFunc after each deletion.
                    varvalue = strFunc
                ElseIf txtVal.Text.Length > 0 Then
                    txtVal.Select(txtVal.SelectionStart, 1)
                    txtVal.SelectedText = ""
                    varvalue = strFunc
                End If
            End If
        Catch : End Try
    End Sub
    ''' <summary>
    ''' Evaluates the expression with EqualTo_Click and then divides the result by 100; for example,
    ''' 50 becomes 0.5. If the result is not numeric, CDbl throws and the display stays as
    ''' EqualTo_Click left it.
    ''' </summary>
    Private Sub Percent_Click()
        Try
            txtinput.Text = ""
            EqualTo_Click()
            ' The caret is moved to the end so that further typing appends.
            txtVal.Text = CStr(CDbl(txtVal.Text) / 100)
            txtVal.Select(txtVal.Text.Length, 0)
        Catch : End Try
    End Sub
    Private Sub MemoryCancel_Click()
        Try
            txtinput.Text = ""
            ' An empty strmem makes the next M+ store the display value instead of adding to it.
            strmem = ""
        Catch : End Try
    End Sub
    ''' <summary>
    ''' Skipped entirely when Category is 7. Adds the display to memory when both are numeric; for
    ''' example, a memory of "2" and a display of "3" give "5". If only the display is numeric, that
    ''' value is stored. If the display is not numeric, memory is left unchanged.
    ''' </summary>
    Private Sub Memoryplus_Click()
        Try
            If Category <> 7 Then
                txtinput.Text = ""
                If IsNumeric(strmem) And IsNumeric(txtVal.Text) Then
                    strmem = CStr(CDbl(strmem) + CDbl(txtVal.Text))
                Else
                    If IsNumeric(txtVal.Text) Then
                        strmem = CStr(CDbl(txtVal.Text))
                    End If
                End If
            End If
        Catch : End Try
    End Sub
    ''' <summary>
    ''' Also skipped when Category is 7. If the display is empty, the stored text replaces it;
    ''' otherwise the stored text is inserted at the caret, replacing any selection.
    ''' </summary>
    Private Sub MemoryRecall_Click()
        Try
            If Category <> 7 Then
                txtinput.Text = ""
                If txtVal.Text = "" Then
                    txtVal.Text = strmem
                Else
                    txtVal.SelectedText = strmem
                End If
            End If
        Catch : End Try
    End Sub
    Private Sub MemorySet_Click()
        Try
            txtinput.Text = ""
            ' The text is stored without checking it, so non-numeric content is later passed over
            ' by M+ through its IsNumeric tests.
            strmem = txtVal.Text
        Catch : End Try
    End Sub
    Public Function fact(ByVal NUM As Long) As Object
        Dim FACTORIAL As Double
        Try
            ' Negative inputs write a message to txtVal and return NUM unchanged. Inputs above 25
            ' do the same with a different message.
            If (NUM < 0) Then
                txtVal.Text = "Illegal Negative Factorial"
                fact = NUM
            Else
                If NUM > 25 Then
                    txtVal.Text = "value too large"
                    fact = NUM
                Else
                    ' Multiplies NUM, NUM-1 and so on down to 1, so 0 yields 1 and 4 yields 24. A
                    ' Double holds the product, so values up to 25 fit, though only approximately.
                    FACTORIAL = 1
                    While NUM > 0
                        FACTORIAL *= NUM
                        NUM = NUM - 1
                    End While
                    fact = FACTORIAL
                End If
            End If
        Catch : End Try
    End Function
    Public Function Modulus(ByVal pre As Long, ByVal nex As Long) As Object
        Try
            ' Uses truncating integer division, so the sign of the result follows pre: Modulus(-7,
            ' 3) is -7 - (-2 * 3) = -1. When nex is 0, the division throws and Nothing is
            ' returned.
            Modulus = pre - (pre \ nex) * nex
        Catch : End Try
    End Function
    ''' <summary>
    ''' Counts brackets in the first ExpLen characters of txtVal and copies those characters into
    ''' ExpString from index 0. The counters are added to and never reset here, so the caller must
    ''' zero them first. Only the totals are compared, so the order of the brackets is not checked.
    ''' </summary>
    Private Sub BracketChecker()
        Try
            Dim i As Integer
            For i = 1 To ExpLen
                If Mid$(txtVal.Text, i, 1) = "(" Then
                    OpenBracketsNo = OpenBracketsNo + 1
                End If
            Next i
            For i = 1 To ExpLen
                If Mid$(txtVal.Text, i, 1) = ")" Then
                    CloseBracketsNo = CloseBracketsNo + 1
                End If
            Next i
            i = 1
            Dim a As Integer = 0
            While i <= ExpLen
                ' Mid$ returns an empty string past the end of the text, so ExpLen may exceed the
                ' text length without an error here.
                ExpString(a) = Mid$(txtVal.Text, i, 1)
                i = i + 1
                a = a + 1
            End While
            ' More opening brackets mean a closing bracket is missing, which sets
            ' CloseBracketError. The opposite case sets OpenBracketError. Either case replaces the
            ' display with "Invalid Input".
            If (OpenBracketsNo > CloseBracketsNo) Then
                txtVal.Text = "Invalid Input"
                CloseBracketError = True
                Exit Sub
            Else
                If (CloseBracketsNo > OpenBracketsNo) Then
                    txtVal.Text = "Invalid Input"
                    OpenBracketError = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class

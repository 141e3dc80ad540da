' Partial class MxCalcSE holds the calculator form's "=" evaluation, the result formatting, and
' the handlers that switch the function-button layout between categories. EqualTo_Click reads
' txtVal and runs BracketChecker. It then sends categories 4–6 to Validate_String and all others
' to MyParser.ParseExpression with Angle_Type. The result passes through Show_Label, which formats
' it according to Dec_Type and DecP. Pic_Angle and Pic_Dec cycle those two modes. The tip buttons
' come from Create_Tip and are shared with the menu handlers, which hide two of them. The
' statistics data set lives in arrlst and Val_N: Populate_Grid resizes arrlst, Data_Click shows it
' in C1FlexGrid1, and Back_Click copies it into stack_stats.
Partial Public Class MxCalcSE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Evaluates the expression in txtVal and writes the formatted result back to txtVal and
    ''' txtinput. When Category is 6, the result goes to the tip fields instead. Any failure ends as
    ''' "Invalid Input" or is swallowed by the Catch.
    ''' </summary>
    Private Sub EqualTo_Click() ' to calculate the expression
        Try
            If Category = 7 Then Exit Sub

            ' IsParsed records which evaluator ran. Only the ParseExpression branch sets it to
            ' True, and the tip output below is chosen by it.
            IsParsed = False

            If txtVal.Text = "" Then
                Exit Sub
            Else
                ' The raw expression is logged to lstInfo before evaluation, so invalid
                ' expressions also appear in the history that Pic_Info shows.
                lstInfo.Items.Add(txtVal.Text)
                ' The bracket flags and counters are reset on each press because BracketChecker
                ' works from these shared fields. errvalue = 1 means "no error" until a later
                ' branch sets it to 0.
                OpenBracketError = False
                CloseBracketError = False
                NoBrackets = False
                OpenBracketsNo = 0
                CloseBracketsNo = 0
                errvalue = 1
                counter = 1
                ExpLen = Len(txtVal.Text)

                BracketChecker()
                ' On a bracket error BracketChecker has already put "Invalid Input" in txtVal.
                If OpenBracketError Or CloseBracketError Then Exit Sub

                ' Categories 4, 5 and 6 go to Validate_String, which reports failure through
                ' _Error. NaN and infinite results are also treated as errors, by setting errvalue
                ' to 0.
                If Category = 4 Or Category = 5 Or Category = 6 Then
                    strVal = Validate_String()
                    If _Error = True Or Double.IsNaN(strVal) Then
                        strVal = "INVALID"
                        errvalue = 0
                    ElseIf Double.IsInfinity(strVal) Then
                        strVal = "INVALID"
                        errvalue = 0
                    ElseIf Double.IsPositiveInfinity(strVal) Then
                        strVal = "INVALID"
                        errvalue = 0
                    ElseIf Double.IsNegativeInfinity(strVal) Then
                        strVal = "INVALID"
                        errvalue = 0
                    End If
                Else
                    ' Every other category is evaluated by MyParser, using the angle mode cycled
                    ' by Pic_Angle_Click.
                    strVal = MyParser.ParseExpression(txtVal.Text, Angle_Type)
                    IsParsed = True ' to avoid some things
                End If

                ' A zero errvalue stops here, before IsNumeric or Show_Label sees the value.
                ' errvalue is then set back to 1 for the next press.
                If CDbl(errvalue) = 0 Then
                    txtVal.Text = "Invalid Input"
                    errvalue = 1
                    Exit Sub
                End If
                If IsNumeric(strVal) Then
                    ' For the tip category, the computed value fills txt_Person, and txt_Percent
                    ' gets func.Amount_PerPerson. txtVal is left showing the expression.
                    If Category = 6 And Not IsParsed Then
                        txt_Person.Text = strVal
                        txt_Percent.Text = func.Amount_PerPerson
                        Exit Sub
                    Else
                        txtVal.Text = Show_Label(strVal)
                        txtinput.Text = txtVal.Text
                    End If
                Else
                    txtVal.Text = "Invalid Input"
                End If
                ' Err is the Visual Basic runtime error object, checked here in addition to the
                ' Try block.
                If Err.Number > 0 Then
                    txtVal.Text = "Invalid Input"
                    Exit Sub
                End If

                ' Places the caret after the last character so the user can keep typing.
                txtVal.Select(txtVal.Text.Length, 0)
            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Formats a numeric string for display. Dec_Type 1 gives fixed-point with DecP decimals,
    ''' Dec_Type 2 gives scientific notation, and any other value returns str unchanged. The caller
    ''' checks IsNumeric first, because the implicit conversion to Double below needs a number.
    ''' </summary>
    Public Function Show_Label(ByVal str As String) As String
        'str is double un string so user knows what it is we are returning
        Dim db1 As Double = str
        Dim nfi As System.Globalization.NumberFormatInfo
        Dim temp As String
        Dim temp_original As Integer
        'just in case they switch my decimal positions
        temp_original = DecP
        If Dec_Type = 1 Then

            ' Decimal_Position minus one is the count of integer digits. When that count is 10 or
            ' less, DecP is capped so integer digits plus decimals come to at most 10. Example:
            ' for 123.456 with DecP 9, there are 3 integer digits, so DecP becomes 7 and the
            ' result is "123.4560000". With more than 10 integer digits, no cap applies.
            If Decimal_Position(db1) - 1 <= 10 Then

                If DecP > 10 - (Decimal_Position(db1) - 1) Then
                    DecP = 10 - (Decimal_Position(db1) - 1)

                End If

            End If

        End If

        ' The en-US number format with no group separator always gives "." as the decimal mark and
        ' no thousands commas, whatever the machine's culture. A new CultureInfo is built each
        ' call, so changing its NumberFormat does not affect any shared culture.
        nfi = New System.Globalization.CultureInfo("en-US", False).NumberFormat
        nfi.NumberDecimalDigits = DecP
        nfi.NumberGroupSeparator = ""

        If Dec_Type = 2 Then
            ' The "E" format uses its default of six decimals in the current culture. DecP is not
            ' applied here.
            temp = db1.ToString("E")
        ElseIf Dec_Type = 1 Then
            temp = db1.ToString("F", nfi)

        Else
            temp = str
        End If
        DecP = temp_original
        Return temp
    End Function

    ''' <summary>
    ''' Returns the 1-based position of "." in the absolute value's text, or the text length plus 1
    ''' when there is none. Either way, the result minus one is the number of integer digits.
    ''' Example: 45.6 gives 3, and 1234 gives 5.
    ''' </summary>
    Public Function Decimal_Position(ByVal dbl As Double) As Integer

        If InStr(dbl, ".") <> 0 Then
            Return InStr(Math.Abs(dbl), ".")
        Else
            Return Len(CStr(Math.Abs(dbl))) + 1
        End If

    End Function

    ''' <summary>
    ''' Loan_Click, Amort_Click and mnu_register_Click each open a new non-modal form instance on
    ''' every call.
    ''' </summary>
    Private Sub Loan_Click()
        Dim mydialog As New frmloan
        mydialog.Show()
    End Sub

    Private Sub Amort_Click()
        Dim mydialog As New frmmortgage
        mydialog.Show()
    End Sub

    Private Sub Pic_Left_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Left.Click
        Try
            ' Moves the caret one place left, but not before position 0.
            If txtVal.SelectionStart > 0 Then
                txtVal.Select(txtVal.SelectionStart - 1, 0)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Pic_Right_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pic_Right.Click
        Try
            txtVal.Select(txtVal.SelectionStart + 1, 0)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Pic_Angle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Angle.Click

        ' Cycles Angle_Type through 0, 1 and 2, and shows the matching image at index 5–7 of
        ' ImageList2. EqualTo_Click passes this value to ParseExpression.
        If Angle_Type = 0 Then
            Angle_Type = 1
        ElseIf Angle_Type = 1 Then
            Angle_Type = 2
        ElseIf Angle_Type = 2 Then
            Angle_Type = 0
        End If
        Pic_Angle.Image = ImageList2.Images(Angle_Type + 5)

    End Sub

    Private Sub Pic_Dec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Dec.Click

        ' Cycles Dec_Type through 0 (unchanged result text), 1 (fixed-point) and 2 (scientific),
        ' as used by Show_Label. The matching image is at index 2–4 of ImageList2.
        If Dec_Type = 0 Then
            Dec_Type = 1
        ElseIf Dec_Type = 1 Then
            Dec_Type = 2
        ElseIf Dec_Type = 2 Then
            Dec_Type = 0
        End If
        Pic_Dec.Image = ImageList2.Images(Dec_Type + 2)
    End Sub

    Private Sub mnu_register_Click()
        Dim mydialog As New frmLicense
        mydialog.Show()
    End Sub

    ''' <summary>
    ''' Rebuilds the layout for the current Category by calling the matching menu handler.
    ''' Categories 6 and 7 hide the function buttons first. A value outside 1–9 changes nothing.
    ''' </summary>
    Public Sub Set_Display()

        Select Case Category

            Case 1
                mnu_Math_Click()
            Case 2
                mnu_Trig_Click()
            Case 3
                mnu_Hyp_Click()
            Case 4
                mnu_Finance_Click()
            Case 5
                mnu_Statistics_Click()
            Case 6
                Hide_FunctionButton()
                mnu_Tip_Click()
            Case 7
                Hide_FunctionButton()
                mnu_UnitConverter_Click()
            Case 8
                mnu_CurrencyConverter_Click()
            Case 9
                mnu_EquationSolver_Click()

        End Select

    End Sub

    Private Sub mnu_Math_Click()
        'Math Functions

        Dim mystr2() As String = {"sqrt(", "recip(", "^", "sqr(", "fact(", "cube(", "exp(", "log(", "log10(", "log2(", "croot(", "/100"}

        Try
            Category = 1
            ' Device_Type 1 picks the portrait or landscape layout from bool_Ptrt, while
            ' Device_Type 2 always uses portrait.
            Select Case Device_Type
                Case 1
                    If bool_Ptrt Then Potrait_Function_Button(2, 1, 38, 26, 4, 43, mystr2) Else LandScape_Function_Button(2, 1, 38, 26, 240, 49, mystr2) 'mystr 2 for math and trig
                Case 2
                    Potrait_Function_Button(2, 1, 38, 26, 4, 43, mystr2)
            End Select
            Set_Location1()
            Pic_TipTxt.Visible = False

            ' Tipbtn is built only by Create_Tip. These hide steps come after the layout, so if
            ' they raise an exception, the Catch is reached with the buttons already placed.
            Tipbtn(1).Visible = False
            Tipbtn(2).Visible = False


        Catch
        End Try
    End Sub

    Private Sub mnu_Trig_Click()

        'Trig Functions
        Dim mystr2() As String = {"sin(", "cos(", "tan(", "cot(", "sec(", "csc(", "asin(", "acos(", "atan(", "acot(", "asec(", "acsc("}

        Try
            Category = 2
            Select Case Device_Type
                Case 1
                    If bool_Ptrt Then Potrait_Function_Button(2, 82, 38, 26, 4, 43, mystr2) Else LandScape_Function_Button(2, 82, 38, 26, 240, 49, mystr2)
                Case 2
                    Potrait_Function_Button(2, 82, 38, 26, 4, 43, mystr2)
            End Select
            Set_Location1()

            ' Hide tip stuf
            Pic_TipTxt.Visible = False

            Tipbtn(1).Visible = False
            Tipbtn(2).Visible = False


        Catch
        End Try
    End Sub

    Private Sub mnu_Hyp_Click()

        'Hyperbolic Functions
        Dim mystr2() As String = {"sinh(", "cosh(", "tanh(", "coth(", "sech(", "csch(", "asinh(", "acosh(", "atanh(", "acoth(", "asech(", "acsch("}

        Try
            Category = 3
            Select Case Device_Type
                Case 1
                    If bool_Ptrt Then Potrait_Function_Button(2, 163, 38, 26, 4, 43, mystr2) Else LandScape_Function_Button(2, 163, 38, 26, 240, 49, mystr2)
                Case 2
                    Potrait_Function_Button(2, 163, 38, 26, 4, 43, mystr2)
            End Select

            Set_Location1()

            ' Hide tip stuf
            Pic_TipTxt.Visible = False

            Tipbtn(1).Visible = False
            Tipbtn(2).Visible = False


        Catch
        End Try
    End Sub

    Private Sub mnu_Finance_Click()

        Dim mystr2() As String = {"NPER", "RATE", "PV", "PMT", "FV", "PPMT", "SYD", "SLN", "DDB", "LOAN", "AMORT", "COMMA"}

        Try
            Category = 4
            Select Case Device_Type
                Case 1
                    If bool_Ptrt Then Potrait_Function_Button(2, 244, 38, 26, 4, 43, mystr2) Else LandScape_Function_Button(2, 244, 38, 26, 240, 49, mystr2)
                Case 2
                    Potrait_Function_Button(2, 244, 38, 26, 4, 43, mystr2)
            End Select

            Set_Location_Stats_Finance()

            ' Hide tip stuf
            Pic_TipTxt.Visible = False

            Tipbtn(1).Visible = False
            Tipbtn(2).Visible = False

        Catch ex As Exception

        End Try

    End Sub

    Private Sub mnu_Tip_Click()

        ' Create_Tip runs once per form, guarded by bool_Tip. Later visits only reposition the tip
        ' controls.
        Category = 6
        If bool_Tip = False Then
            'Tip
            Create_Tip()
            bool_Tip = True
        End If

        Set_Location_Tip()

        ' An expression that already holds "TIP" is kept. Otherwise txtVal is seeded with "TIP("
        ' and the caret is placed after it.
        If txtVal.Text.IndexOf("TIP") >= 0 Then
        Else
            txtVal.Text = "TIP("
            Show_Tip("TIP")
            str_funcName = "TIP"
            txtVal.Select(txtVal.Text.Length, 0)
        End If

    End Sub

    ''' <summary>
    ''' Shared Click handler for all three Tipbtn buttons. It dispatches on the button's Text, which
    ''' Create_Tip sets to "Tip_Menu", "Tip_Comma" or "Tip_Comma1".
    ''' </summary>
    Private Sub Tip_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As PictureButton
        Try
            ' The menu panel is created on demand before any branch, so Panel_Menu exists for both
            ' the menu toggle and the visibility check.
            If Not bool_MenuPnl Then
                Create_Panel() 'So that we can get the buttons anytime we want
            End If
            btn = sender
            Dim str As String = btn.Text
            Select Case str
                Case "Tip_Menu"
                    'Menu
                    If Not bool_Menu Then
                        Load_buttons()
                    End If
                    If Not Panel_Menu.Visible Then
                        Panel_Menu.Visible = True
                        Set_Location_Menu()
                        Panel_Menu.BringToFront()
                    Else
                        Panel_Menu.Visible = False
                    End If
                Case "Tip_Comma", "Tip_Comma1"
                    ' A comma is inserted only while the menu panel is closed. This keeps a click
                    ' that lands while the menu is open from changing the expression.
                    If Not Panel_Menu.Visible Then 'check for errors
                        Set_TextValue(",") 'Button click
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Creates the three tip buttons and attaches Tip_Click to each. Button 0 goes into Pnl_Tip,
    ''' and buttons 1 and 2 go onto the form hidden. Each button's normal and pressed images are cut
    ''' by Copy from the skin bitmaps at fixed offsets.
    ''' </summary>
    Public Sub Create_Tip()

        ' Create an array of buttons:
        ReDim Tipbtn(2)
        Tipbtn(0) = New PictureButton
        Pnl_Tip.Controls.Add(Tipbtn(0))
        AddHandler Tipbtn(0).Click, AddressOf Tip_Click

        Tipbtn(1) = New PictureButton
        Me.Controls.Add(Tipbtn(1))
        AddHandler Tipbtn(1).Click, AddressOf Tip_Click

        Tipbtn(2) = New PictureButton
        Me.Controls.Add(Tipbtn(2))
        AddHandler Tipbtn(2).Click, AddressOf Tip_Click

        int_Height = 26
        int_Width = 73
        Dim newbmp As System.Drawing.Bitmap
        Dim newbmp2 As System.Drawing.Bitmap
        ' Curr_Skin 0 and 1 select different bitmap files for the menu button and different
        ' Pnl_Tip colours.
        If Curr_Skin = 0 Then
            newbmp = New System.Drawing.Bitmap(AppPath() & "/MxCalc_Potrait.gif")
            newbmp2 = New System.Drawing.Bitmap(AppPath() & "/MxCalc_PotraitPressed.gif")

        ElseIf Curr_Skin = 1 Then
            newbmp = New System.Drawing.Bitmap(AppPath() & "/MxCalc_Potrait1.gif")
            newbmp2 = New System.Drawing.Bitmap(AppPath() & "/MxCalc_PotraitPressed1.gif")
        End If
        Tipbtn(0).Visible = True
        Tipbtn(0).Text = "Tip_Menu"
        Tipbtn(0).Bounds = New Rectangle(158, 14, int_Width, int_Height) '164,43
        Tipbtn(0).ForeColor = Color.Black
        Tipbtn(0).BackgroundImage = Copy(newbmp, 164, 43)
        Tipbtn(0).PressedImage = Copy(newbmp2, 164, 43)

        newbmp = New System.Drawing.Bitmap(AppPath() + "/Function.gif")
        newbmp2 = New System.Drawing.Bitmap(AppPath() + "/FunctionPressed.gif")
        int_Height = 26
        int_Width = 45
        Tipbtn(1).Visible = False
        Tipbtn(1).Text = "Tip_Comma"
        Tipbtn(1).Bounds = New Rectangle(51, 125, int_Width, int_Height) '162,313 '51
        Tipbtn(1).ForeColor = Color.Black
        Tipbtn(1).BackgroundImage = Copy(newbmp, 162, 313)
        Tipbtn(1).PressedImage = Copy(newbmp2, 162, 313)

        ' The second comma button is 19 pixels high instead of 26 and is cut from a different
        ' source offset. Otherwise it matches the first.
        int_Height = 19
        int_Width = 45
        Tipbtn(2).Visible = False
        Tipbtn(2).Text = "Tip_Comma1"
        Tipbtn(2).Bounds = New Rectangle(51, 124, int_Width, int_Height) '162,293 ' 51
        Tipbtn(2).ForeColor = Color.Black
        Tipbtn(2).BackgroundImage = Copy(newbmp, 162, 293)
        Tipbtn(2).PressedImage = Copy(newbmp2, 162, 293)

        If Curr_Skin = 0 Then
            Pnl_Tip.BackColor = Color.FromArgb(82, 118, 135)
        ElseIf Curr_Skin = 1 Then
            Pnl_Tip.BackColor = Color.FromArgb(128, 128, 128)

        End If

    End Sub

    Private Sub Pic_Tip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Tip.Click
        If Pic_TipTxt.Visible Then
            Pic_TipTxt.Visible = False
        Else

            Pic_TipTxt.Visible = True
        End If
    End Sub

    Private Sub Pic_TipTxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_TipTxt.Click
        Pic_TipTxt.Visible = False
    End Sub

    Private Sub Pic_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Info.Click
        Try
            ' Toggles the lstInfo history list that EqualTo_Click fills. Its height depends on the
            ' device type and, for Device_Type 1, on orientation. BringToFront keeps it above the
            ' keypad.
            If Not lstInfo.Visible Then
                Select Case Device_Type
                    Case 1 'SE

                        If bool_Ptrt Then lstInfo.Height = 250 Else lstInfo.Height = 172
                    Case 2 'SP

                        lstInfo.Height = 190

                End Select
                lstInfo.BringToFront()
                lstInfo.Visible = True
            Else
                lstInfo.Visible = False
            End If

            If Category = 4 Or Category = 5 Then txt_tip = ""
            Refresh()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Flips or inserts a sign at the caret. A selected "+" or "-" is swapped, and any other
    ''' selection is replaced by "-". With no selection, a sign just before the caret is swapped.
    ''' Failing that, a sign at the caret is swapped, except a leading "-", which is removed.
    ''' Otherwise "-" is inserted. Example: "3*5" with the caret before 5 becomes "3*-5".
    ''' </summary>
    Public Sub Change_Sign()

        Dim obj As Object
        Dim str As String
        If Category = 7 Then Exit Sub

        If txtVal.SelectedText.Length > 0 Then
            If txtVal.SelectedText = "+" Then
                txtVal.SelectedText = "-"
                Exit Sub
            ElseIf txtVal.SelectedText = "-" Then
                txtVal.SelectedText = "+"
                Exit Sub
            End If
            txtVal.SelectedText = "-"
            Exit Sub
        End If
        obj = txtVal.SelectionStart
        ' At position 0 nothing is selected here, so str is empty and the check falls through to
        ' the character at the caret.
        If obj > 0 Then txtVal.Select(obj - 1, 1)
        str = txtVal.SelectedText
        If str = "+" Then
            txtVal.SelectedText = "-"
            Exit Sub
        ElseIf str = "-" Then
            txtVal.SelectedText = "+"
            Exit Sub
        End If
        txtVal.Select(obj, 1)
        str = txtVal.SelectedText
        If str = "+" Then
            txtVal.SelectedText = "-"
        ElseIf str = "-" Then
            If obj = 0 Then
                txtVal.SelectedText = ""
            Else
                txtVal.SelectedText = "+"
            End If
        Else
            txtVal.Select(obj, 0)
            txtVal.SelectedText = "-"
        End If
    End Sub
    Private Sub Size_Click()
        Try
            ' Toggles PanelInput as a data-size prompt. TextBox1 is shown with the current Val_N
            ' and fully selected for overwriting, and the row, column and matrix controls used by
            ' other modes of this panel are hidden.
            If Not PanelInput.Visible Then
                'Make the panel visible
                PanelInput.Visible = True
                PanelInput.Height = 88

                PanelInput.Width = 160
                lbl_Header.BackColor = Color.FromArgb(57, 146, 214)
                lbl_Header.Width = 159
                lbl_Header.Text = "New Data"
                btn_Close.Left = 133
                btn_Close.Top = 1
                btn_Close.ForeColor = Color.White
                btn_Close.BackColor = Color.FromArgb(124, 184, 228)
                lbl_Size_To.Width = 34

                lbl_Size_To.Top = 32
                lbl_Size_To.Text = "Size :"

                TextBox1.Visible = True
                Row_UpDown.Visible = False
                Column_UpDown.Visible = False
                cmb_Matrix.Visible = False
                lbl_Row.Visible = False
                lbl_Column.Visible = False
                btnOk.Top = 64
                btnOk.Left = 4
                btnOk.Width = 48
                btnOk.BackColor = Color.FromArgb(206, 223, 239)

                btnCancel.Top = 64
                btnCancel.Left = 58
                btnCancel.Width = 58
                btnCancel.BackColor = Color.FromArgb(206, 223, 239)
                TextBox1.Focus()
                TextBox1.Text = Val_N
                TextBox1.Select(0, TextBox1.Text.Length)
            Else
                PanelInput.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the edited grid rows from arrlst into stack_stats and closes the statistics panel.
    ''' Empty or non-numeric entries are stored as "0".
    ''' </summary>
    Public Sub Back_Click()
        Try
            Dim x As Integer
            Dim i As Integer
            i = Val_N - 1
            If Val_N > 0 Then C1FlexGrid1.Select(i, 1)

            ' ReDim Preserve to Val_N - 1 gives exactly Val_N slots. When Val_N is 0, the bound is
            ' -1, so the array is empty and the loop does not run.
            ReDim Preserve stack_stats(i)
            For x = 0 To Val_N - 1
                mystats = arrlst(x)
                If mystats.model = "" Or Not IsNumeric(mystats.model) Then mystats.model = "0"
                stack_stats(x) = mystats.model
            Next
            PnlStatistics.Visible = False
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Opens the statistics data panel. The matrix controls are created on first use, checked by
    ''' Statsbtn being Nothing.
    ''' </summary>
    Public Sub Data_Click()
        If Statsbtn Is Nothing Then Create_Satistics_Matrix()

        Set_Location_Stats_Matrix_NumericPad()

        Label6.Text = "N :" & Val_N
        PnlStatistics.Visible = True
        PnlStatistics.BringToFront()

        If Val_N > 0 Then
            ' Setting DataSource to Nothing and then back to arrlst makes the grid re-read the
            ' list, so rows added or removed in arrlst are shown.
            C1FlexGrid1.DataSource = Nothing
            C1FlexGrid1.Refresh()
            C1FlexGrid1.DataSource = arrlst
            C1FlexGrid1.Refresh()

        End If
        Apply_Style()

        TextBox1.Select(0, TextBox1.Text.Length)

    End Sub
    Public Sub Apply_Style()
        Dim str As String
        Dim str1 As String
        str = "N :" + Val_N.ToString
        str1 = "DATA"

        ' A zero width and height hide the grid's first column and header row. Column 1 is made
        ' read-only, so only column 2 takes edits.
        C1FlexGrid1.Cols(0).Width = 0
        C1FlexGrid1.Rows(0).Height = 0

        If Val_N > 0 Then
            C1FlexGrid1.Cols(1).Width = 40
            C1FlexGrid1.Cols(2).Width = 180
            C1FlexGrid1.Styles.Normal.Border.Color = Color.SteelBlue
            C1FlexGrid1.Cols(1).AllowEditing = False
        End If
    End Sub

    ''' <summary>
    ''' Resizes arrlst to Val_N entries. Extra rows are removed from the end. Missing rows are
    ''' appended as "0" entries numbered from Last_N, which keeps the numbering consecutive only
    ''' when arrlst.Count equals Last_N. Example: with Last_N 3 and Val_N 5, entries 3 and 4 are
    ''' added.
    ''' </summary>
    Public Sub Populate_Grid()
        Try
            Dim i As Integer

            If arrlst.Count > Val_N Then
                For i = arrlst.Count - 1 To Val_N Step -1
                    arrlst.RemoveAt(i)
                Next
            Else
                For i = Last_N To Val_N - 1

                    arrlst.Add(New stats(i, "0"))
                Next
            End If

            ' Rebinds the grid so it shows the new length, then selects the last row. The hidden
            ' column and row are re-applied because rebinding rebuilds them.
            C1FlexGrid1.DataSource = Nothing
            C1FlexGrid1.Refresh()
            C1FlexGrid1.DataSource = arrlst
            If Val_N > 0 Then
                C1FlexGrid1.Select(Val_N - 1, 0)
                C1FlexGrid1.Cols(0).Width = 0
                C1FlexGrid1.Rows(0).Height = 0
            End If

        Catch ex As Exception

        End Try

    End Sub

End Class

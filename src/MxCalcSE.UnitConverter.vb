' Builds and runs the unit-conversion screen of the calculator form, where Recordset comes from
' the imported InTheHand.AdoceNet library. Create_UnitConverter lays out the property list, the
' unit list and the picture buttons. The event handlers then carry data from the chosen property,
' through the tbUnits table, to the two value boxes. Picking a From or To unit stores its factor
' in Factor(0) or Factor(1) and sets To_Fact to the side that must be recomputed. Each conversion
' first tries calc, which holds fixed formulas for some properties, and otherwise falls back to
' the factor ratio from Calculate_Conversions. str_UnitClicked is set when a box gains focus and
' tells the list and constant handlers which side to fill.
Imports InTheHand.AdoceNet
Partial Public Class MxCalcSE

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the converter controls on the form and ends with bool_Unit set to True. It leaves
    ''' Panel_Unit and lst_From_To hidden, so the handlers below reveal them on demand.
    ''' </summary>
    Sub Create_UnitConverter()
        Panel3.Visible = True
        Panel3.BringToFront()

        Me.Panel_Unit = New System.Windows.Forms.Panel
        ' Panel_Unit, lst_Prop and lst_From_To all get the same 230x200 rectangle at (4,43). They
        ' occupy one area and are told apart by which one is visible.
        Me.Panel_Unit.Bounds = New Rectangle(4, 43, 230, 200)
        Me.Controls.Add(Panel_Unit)

        Me.lst_Prop = New System.Windows.Forms.ListBox
        Me.lst_Prop.Bounds = New Rectangle(4, 43, 230, 200)

        Me.Controls.Add(lst_Prop)
        Me.lst_From_To = New System.Windows.Forms.ListBox
        Me.lst_From_To.Bounds = New Rectangle(4, 43, 230, 200)

        Me.Controls.Add(lst_From_To)

        Dim i, erase_unit As Integer
        Dim vbb As Bitmap
        Dim vbb1 As Bitmap
        ' The skin index picks the sprite-sheet pair. Skin 0 uses the plain file names and skin 1
        ' uses the names ending in "1".
        If Curr_Skin = 0 Then
            vbb = New Bitmap(AppPath() & "/Function.gif")
            vbb1 = New Bitmap(AppPath() & "/FunctionPressed.gif")
        ElseIf Curr_Skin = 1 Then
            vbb = New Bitmap(AppPath() & "/Function1.gif")
            vbb1 = New Bitmap(AppPath() & "/FunctionPressed1.gif")
        End If

        Dim top1, left1 As Integer
        Dim btnname As String

        ' Ten buttons, indices 0 to 9. The first loop puts 0-6 on Panel3 and the second puts 7-9
        ' inside Panel_Unit.
        ReDim Unitbtn(9)

        For erase_unit = 0 To 6
            Unitbtn(erase_unit) = New EngCalc.PictureButton
            Panel3.Controls.Add(Unitbtn(erase_unit))
            ' Every button shares the single Unit_Click handler.
            AddHandler Unitbtn(erase_unit).Click, New EventHandler(AddressOf Unit_Click)

        Next

        For erase_unit = 7 To 9
            Unitbtn(erase_unit) = New EngCalc.PictureButton
            Panel_Unit.Controls.Add(Unitbtn(erase_unit))
            AddHandler Unitbtn(erase_unit).Click, New EventHandler(AddressOf Unit_Click)

        Next

        int_Height = 28
        int_Width = 33
        top1 = 2
        left1 = 565
        btnname = "Unitbtn_"

        Unitbtn(0).Visible = True
        ' Each button's Text is "Unitbtn_" followed by its index, for example "Unitbtn_0".
        Unitbtn(0).Text = btnname & "0"
        Unitbtn(0).Bounds = New Rectangle(205, 1, int_Width, int_Height)
        Unitbtn(0).ForeColor = Color.Black

        ' The normal and pressed images come from the same coordinates of the normal and pressed
        ' sheets, so both states of a button line up.
        Unitbtn(0).BackgroundImage = Copy(vbb, 197, 457)
        Unitbtn(0).PressedImage = Copy(vbb1, 197, 457)

        ' int_Height and int_Width are reassigned before each group of buttons. Buttons 1 and 2
        ' are 33x41, stacked at y=28 and y=70 beside button 0.
        int_Height = 41
        int_Width = 33

        Unitbtn(1).Visible = True
        Unitbtn(1).Text = btnname & "1"
        Unitbtn(1).Bounds = New Rectangle(205, 28, int_Width, int_Height)
        Unitbtn(1).ForeColor = Color.Black

        Unitbtn(1).BackgroundImage = Copy(vbb, 163, 444)
        Unitbtn(1).PressedImage = Copy(vbb1, 163, 444)

        Unitbtn(2).Visible = True
        Unitbtn(2).Text = btnname & "2"
        Unitbtn(2).Bounds = New Rectangle(205, 70, int_Width, int_Height)
        Unitbtn(2).ForeColor = Color.Black
        Unitbtn(2).BackgroundImage = Copy(vbb, 163, 444)
        Unitbtn(2).PressedImage = Copy(vbb1, 163, 444)


        ' From here on, the images come from the portrait sheets instead of the function sheets,
        ' still chosen by skin.
        If Curr_Skin = 0 Then
            vbb = New Bitmap(AppPath() & "/MxCalc_Potrait.gif")
            vbb1 = New Bitmap(AppPath() & "/MxCalc_PotraitPressed.gif")
        ElseIf Curr_Skin = 1 Then
            vbb = New Bitmap(AppPath() & "/MxCalc_Potrait1.gif")
            vbb1 = New Bitmap(AppPath() & "/MxCalc_PotraitPressed1.gif")
        End If

        int_Height = 26
        int_Width = 45

        ' Buttons 3-5 sit in one row at y=117, 53 pixels apart. Their images come from sheet
        ' x-offsets 4, 51 and 192.
        Unitbtn(3).Visible = True
        Unitbtn(3).Text = btnname & "3"
        Unitbtn(3).Bounds = New Rectangle(4, 117, int_Width, int_Height)
        Unitbtn(3).ForeColor = Color.Black
        Unitbtn(3).BackgroundImage = Copy(vbb, 4, 125)
        Unitbtn(3).PressedImage = Copy(vbb1, 4, 125)

        Unitbtn(4).Visible = True
        Unitbtn(4).Text = btnname & "4"
        Unitbtn(4).Bounds = New Rectangle(57, 117, int_Width, int_Height)
        Unitbtn(4).ForeColor = Color.Black
        Unitbtn(4).BackgroundImage = Copy(vbb, 51, 125)
        Unitbtn(4).PressedImage = Copy(vbb1, 51, 125)

        Unitbtn(5).Visible = True
        Unitbtn(5).Text = btnname & "5"
        Unitbtn(5).Bounds = New Rectangle(110, 117, int_Width, int_Height)
        Unitbtn(5).ForeColor = Color.Black
        Unitbtn(5).BackgroundImage = Copy(vbb, 192, 125)
        Unitbtn(5).PressedImage = Copy(vbb1, 192, 125)

        int_Height = 26
        int_Width = 73

        ' Button 6 is wider (73) so it fills the rest of the row, starting at x=163.
        Unitbtn(6).Visible = True
        Unitbtn(6).Text = btnname & "6"
        Unitbtn(6).Bounds = New Rectangle(163, 117, int_Width, int_Height)
        Unitbtn(6).ForeColor = Color.Black
        Unitbtn(6).BackgroundImage = Copy(vbb, 164, 43)
        Unitbtn(6).PressedImage = Copy(vbb1, 164, 43)

        int_Height = 26
        int_Width = 45

        ' Buttons 7-9 reuse the sprite offsets of buttons 3-5 but sit in a column inside
        ' Panel_Unit at y=7, 39 and 71.
        Unitbtn(7).Visible = True
        Unitbtn(7).Text = btnname & "7"
        Unitbtn(7).Bounds = New Rectangle(14, 7, int_Width, int_Height)
        Unitbtn(7).ForeColor = Color.Black
        Unitbtn(7).BackgroundImage = Copy(vbb, 4, 125)
        Unitbtn(7).PressedImage = Copy(vbb1, 4, 125)

        Unitbtn(8).Visible = True
        Unitbtn(8).Text = btnname & "8"
        Unitbtn(8).Bounds = New Rectangle(14, 39, int_Width, int_Height)
        Unitbtn(8).ForeColor = Color.Black
        Unitbtn(8).BackgroundImage = Copy(vbb, 51, 125)
        Unitbtn(8).PressedImage = Copy(vbb1, 51, 125)

        Unitbtn(9).Visible = True
        Unitbtn(9).Text = btnname & "9"
        Unitbtn(9).Bounds = New Rectangle(14, 71, int_Width, int_Height)
        Unitbtn(9).ForeColor = Color.Black
        Unitbtn(9).BackgroundImage = Copy(vbb, 192, 125)
        Unitbtn(9).PressedImage = Copy(vbb1, 192, 125)

        ' Panel background colour follows the same skin index as the sprites.
        If Curr_Skin = 0 Then
            Panel_Unit.BackColor = Color.FromArgb(82, 118, 135)
        ElseIf Curr_Skin = 1 Then
            Panel_Unit.BackColor = Color.FromArgb(128, 128, 128)
        End If

        Panel_Unit.Visible = False
        lst_From_To.Visible = False
        bool_Unit = True

    End Sub

    ''' <summary>
    ''' Inserts the numeric text of the constant chosen in cbConstant. An unmatched name leaves cVal
    ''' unset, Len returns 0 for it, and nothing is inserted.
    ''' </summary>
    Private Sub cbConstant_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbConstant.SelectedIndexChanged
        Dim cVal As String

        Try

            Select Case cbConstant.Text
                Case "PI"
                    cVal = "3.1415926535"
                Case "e"
                    cVal = "2.7182818284"
                Case "Pythagoras Constant"
                    cVal = "1.414213562"
                Case "Eulers Constant"
                    cVal = "0.5772156649"
                Case "Golden Ratio"
                    cVal = "1.6180339887"
                Case "Boltzman Constant"
                    cVal = "1.3806505e-23"
                Case "Avogadro Constant"
                    cVal = "6.0221415e+23"
                Case "Planck Constant"
                    cVal = "6.6260693e-34"
                Case "Atomic Mass"
                    cVal = "1.66053886e-27"
                Case "Electron Mass"
                    cVal = "9.1093826e-31"
                Case "Faraday Constant"
                    cVal = "96485.3383"
            End Select

            ' Panel4 is hidden whether or not a constant matched.
            Panel4.Visible = False

            If Len(cVal) > 0 Then
                ' For categories other than 6 and 7, the constant is typed into txtVal at the
                ' caret. Otherwise it replaces the From or To box, whichever was last focused or
                ' is focused now.
                If Category <> 7 And Category <> 6 Then

                    txtVal.Focus()
                    txtVal.SelectedText = cVal

                ElseIf str_UnitClicked = "From_Unit" Or txt_From.Focused Then
                    ' Focusing before setting Text lets txt_From_TextChanged see the box as
                    ' focused, so the To side is recalculated from the constant.
                    txt_From.Focus()
                    txt_From.Text = cVal

                ElseIf str_UnitClicked = "To_Unit" Or txt_To.Focused Then
                    txt_To.Focus()
                    txt_To.Text = cVal

                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Fills lst_From_To with the units of the property picked in lst_Prop. It acts only once
    ''' bool_Loaded is set, so selection changes during loading are ignored.
    ''' </summary>
    Private Sub lst_Prop_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_Prop.SelectedIndexChanged
        Dim strCost As String
        Dim str_From_To As String
        Try
            If bool_Loaded Then

                txtinput.Text = ""
                ' The old txtVal contents are copied to txtinput before the unit query replaces
                ' anything.
                txtinput.Text = txtVal.Text
                passwd_unit = "dbwinck"
                strCost = lst_Prop.SelectedValue.ToString
                rec1 = New Recordset
                ' SID turns the selected value into the PropId key. Single quotes are doubled so
                ' the value stays inside the SQL string literal, and units come back sorted by
                ' name.
                rec1.Open("select * from tbUnits where PropId= '" & Replace(SID(strCost), "'", "''") & "'order by UName asc", con)
                lst_From_To.Items.Clear()
                While rec1.EOF = False
                    ' Only rows whose fifth field is "0" are listed. The unit name in the second
                    ' field is stored encrypted and decrypted with passwd_unit before display.
                    If rec1.Fields(4).Value = "0" Then
                        lst_From_To.Items.Add(DecryptText(CType(rec1.Fields(1).Value, String), passwd_unit))
                    End If
                    rec1.MoveNext()
                    If Err.Number > 0 Then
                        txtVal.Text = "No unit available for this property. To add new unit for this property go to 'Tools' -> 'New'."
                        Exit Sub
                    End If
                End While
                rec1.Close()

                ' After a new property is chosen, both unit labels and both value boxes are
                ' cleared, so no conversion runs until new units are picked.
                lbl_Property.Text = lst_Prop.Text
                lbl_From.Text = ""
                lbl_To.Text = ""
                txt_From.Text = ""
                txt_To.Text = ""
                lst_Prop.Visible = False

            End If
        Catch ae As Exception
            ' The shared rec1 may already be closed or never opened, so the close is wrapped in
            ' its own Try before the message is shown.
            Try
                rec1.Close()
            Catch
            End Try
            MessageBox.Show(ae.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Stores the factor of the unit just picked for the side named by str_UnitClicked, then
    ''' recomputes the other side. Picking a new From unit sets To_Fact to btn_2, which keeps the To
    ''' value and recomputes From. Picking a To unit keeps From and recomputes To.
    ''' </summary>
    Private Sub lst_From_To_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_From_To.SelectedIndexChanged

        Try
            If str_UnitClicked = "From_Unit" Then
                lbl_From.Text = lst_From_To.Text

                Factor(0) = Get_Factor(CType(lst_From_To.SelectedItem, String))
                To_Fact = To_Unit.btn_2
                ' calc handles the properties with fixed formulas. Only when it returns False is
                ' the plain factor ratio applied.
                If calc() = False Then
                    Calculate_Value()
                End If
            ElseIf str_UnitClicked = "To_Unit" Then
                lbl_To.Text = lst_From_To.Text


                Factor(1) = Get_Factor(CType(lst_From_To.SelectedItem, String))
                To_Fact = To_Unit.btn_1
                If calc() = False Then
                    Calculate_Value()
                End If
            End If
            lst_From_To.Visible = False
        Catch ae As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Recomputes one box from the other with the factor ratio. It runs only when the source box is
    ''' numeric and both unit labels are filled.
    ''' </summary>
    Sub Calculate_Value()
        If To_Fact = To_Unit.btn_1 And IsNumeric(txt_From.Text) And Len(lbl_From.Text) > 0 And Len(lbl_To.Text) > 0 Then
            Calculate_Conversions()
            txt_To.Text = Converted1 * CType(txt_From.Text, Double)
        ElseIf To_Fact = To_Unit.btn_2 And IsNumeric(txt_To.Text) And Len(lbl_From.Text) > 0 And Len(lbl_To.Text) > 0 Then
            Calculate_Conversions()
            txt_From.Text = Converted1 * CType(txt_To.Text, Double)
        End If
    End Sub

    ''' <summary>
    ''' Reacts only while txt_From has focus, so when code writes txt_From from the To side, no
    ''' conversion runs back the other way and the two boxes cannot keep updating each other.
    ''' </summary>
    Private Sub txt_From_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_From.TextChanged

        If txt_From.Focused = True Then
            If IsNumeric(txt_From.Text) And Len(lbl_From.Text) > 0 And Len(lbl_To.Text) > 0 Then
                Dim str As Double
                str = CType(txt_From.Text, Double)
                To_Fact = To_Unit.btn_1
                If calc() = False Then
                    Calculate_Conversions()
                    txt_To.Text = Converted1 * str

                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Mirror of txt_From_TextChanged. Typing in txt_To recomputes txt_From, and the focus check
    ''' again stops a loop back.
    ''' </summary>
    Private Sub txt_To_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_To.TextChanged
        If txt_To.Focused = True Then
            If IsNumeric(txt_To.Text) And Len(lbl_From.Text) > 0 And Len(lbl_To.Text) > 0 Then
                Dim str As Double
                str = CType(txt_To.Text, Double)
                To_Fact = To_Unit.btn_2
                If calc() = False Then
                    Calculate_Conversions()
                    txt_From.Text = Converted1 * str
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks up a unit's conversion factor by name within the selected property. The name is
    ''' encrypted with the same passwd_unit before matching, because the UName column holds
    ''' encrypted text. The factor column is parsed by MyParser as an expression in radian mode, so
    ''' it may hold a formula rather than a plain number.
    ''' </summary>
    Function Get_Factor(ByVal str As String) As Double
        passwd_unit = "dbwinck"
        Dim strCost As String
        strCost = lst_Prop.SelectedValue.ToString
        rec1 = New Recordset
        ' Reuses the shared rec1 field, which lst_Prop_SelectedIndexChanged also opens and closes.
        rec1.Open("select * from tbUnits where UName = '" & Replace(EncryptText(str, passwd_unit), "'", "''") & "'  and  PropID ='" & Replace(SID(strCost), "'", "''") & "'", con)
        Get_Factor = MyParser.ParseExpression(CType(rec1.Fields(2).Value, String), DegRadMode.Radian)
        rec1.Close()
    End Function
    ''' <summary>
    ''' Converted1 is the multiplier from the source box to the target box. Example: Factor(0)=1000,
    ''' Factor(1)=1 and To_Fact=btn_1 give 1/1000=0.001, so 2 in txt_From becomes 0.002 in txt_To.
    ''' If neither direction matches, Converted1 keeps its previous value.
    ''' </summary>
    Sub Calculate_Conversions()
        Select Case To_Fact
            Case To_Unit.btn_1
                Converted1 = Factor(1) / Factor(0)
            Case To_Unit.btn_2
                Converted1 = Factor(0) / Factor(1)
        End Select
    End Sub
    ''' <summary>
    ''' Applies fixed formulas for properties whose units are not related by a single multiplier. It
    ''' returns True after writing the result into the target box and False when no formula matched,
    ''' when a label is empty, or when parsing throws. A False result makes the callers use the
    ''' factor ratio instead.
    ''' </summary>
    Private Function calc() As Boolean
        Dim strFrom, strTo As String
        Dim fact1 As Double
        Try
            If To_Fact = To_Unit.btn_1 Then
                fact1 = CType(txt_From.Text, Double)
                strFrom = lbl_From.Text
                strTo = lbl_To.Text
            ElseIf To_Fact = To_Unit.btn_2 Then
                fact1 = CType(txt_To.Text, Double)
                strFrom = lbl_To.Text
                strTo = lbl_From.Text
            End If
            Dim strCost As String
            Dim Result As Double
            Dim fnd As Boolean
            strCost = lst_Prop.SelectedValue.ToString

            If Len(lbl_From.Text) > 0 And Len(lbl_To.Text) > 0 Then
                ' For these two selected values, the branches convert among °F, °C, °R and °K with
                ' offsets and the 1.8 ratio. Example: 100 °C to °F gives 100*1.8+32=212.
                If strCost = "1117" Or strCost = "1143" Then
                    If strFrom = "°F" Then
                        If strTo = "°F" Then
                            Result = fact1
                            fnd = True
                        ElseIf strTo = "°C" Then
                            Result = (fact1 - 32) / 1.8
                            fnd = True
                        ElseIf strTo = "°R" Then
                            Result = fact1 + 459.67
                            fnd = True
                        ElseIf strTo = "°K" Then
                            Result = (fact1 + 459.67) / 1.8
                            fnd = True
                        End If
                    ElseIf strFrom = "°C" Then
                        If strTo = "°C" Then
                            Result = fact1
                            fnd = True
                        ElseIf strTo = "°F" Then
                            Result = fact1 * 1.8 + 32
                            fnd = True
                        ElseIf strTo = "°R" Then
                            Result = fact1 * 1.8 + 491.67
                            fnd = True
                        ElseIf strTo = "°K" Then
                            Result = fact1 + 273.15
                            fnd = True
                        End If
                    ElseIf strFrom = "°R" Then
                        If strTo = "°R" Then
                            Result = Trim(CType(fact1, String))
                            fnd = True
                        ElseIf strTo = "°F" Then
                            Result = fact1 - 459.67
                            fnd = True
                        ElseIf strTo = "°C" Then
                            Result = (fact1 - 491.67) / 1.8
                            fnd = True
                        ElseIf strTo = "°K" Then
                            Result = fact1 / 1.8
                            fnd = True
                        End If
                    ElseIf strFrom = "°K" Then
                        If strTo = "°K" Then
                            Result = fact1
                            fnd = True
                        ElseIf strTo = "°F" Then
                            Result = fact1 * 1.8 - 459.67
                            fnd = True
                        ElseIf strTo = "°C" Then
                            Result = fact1 - 273.15
                            fnd = True
                        ElseIf strTo = "°R" Then
                            Result = fact1 * 1.8
                            fnd = True
                        End If
                    End If
                ElseIf strCost = "28421358" Then
                    If strFrom = "watt" Then
                        If strTo = "watt" Then
                            Result = fact1
                            fnd = True
                        ElseIf strTo = "milliwatt" Then
                            Result = fact1 * 1000
                            fnd = True
                        ElseIf strTo = "dBm" Then
                            Result = 10 * Math.Log10(fact1 * 1000)
                            fnd = True
                        End If
                    ElseIf strFrom = "milliwatt" Then
                        If strTo = "milliwatt" Then
                            Result = fact1
                            fnd = True
                        ElseIf strTo = "watt" Then
                            Result = fact1 / 1000
                            fnd = True
                        ElseIf strTo = "dBm" Then
                            Result = 10 * Math.Log10(fact1)
                            fnd = True
                        End If
                    ElseIf strFrom = "dBm" Then
                        If strTo = "dBm" Then
                            Result = fact1
                            fnd = True
                        ElseIf strTo = "watt" Then
                            Result = (Math.Pow(10, (fact1 / 10)) / 1000)
                            fnd = True
                        ElseIf strTo = "milliwatt" Then
                            Result = Math.Pow(10, (fact1 / 10))
                            fnd = True
                        End If
                    End If
                ElseIf strCost = "28121457" Then
                    If strFrom = "dBd" Then
                        If strTo = "dBd" Then
                            Result = fact1
                            fnd = True
                        ElseIf strTo = "dBi" Then
                            Result = fact1 + 2.14
                            fnd = True
                        End If
                    ElseIf strFrom = "dBi" Then
                        If strTo = "dBi" Then
                            Result = fact1
                            fnd = True
                        ElseIf strTo = "dBd" Then
                            Result = fact1 - 2.14
                            fnd = True
                        End If
                    End If
                End If
                ' fnd stays False when the unit pair has no formula here, which hands the
                ' conversion back to the factor ratio.
                If fnd = True Then
                    If To_Fact = To_Unit.btn_1 Then
                        txt_To.Text = Result
                    ElseIf To_Fact = To_Unit.btn_2 Then

                        txt_From.Text = Result
                    End If

                    calc = True
                Else
                    calc = False
                End If

            End If
        Catch ae As Exception
            calc = False
        End Try

    End Function
    ''' <summary>
    ''' Records the last-focused box so the unit list and constant handlers know which side to fill.
    ''' </summary>
    Private Sub txt_From_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_From.GotFocus
        str_UnitClicked = "From_Unit"
    End Sub
    Private Sub txt_To_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_To.GotFocus
        str_UnitClicked = "To_Unit"
    End Sub

    ''' <summary>
    ''' Renders txt_tip, with a leading space, in Arial Narrow on a light grey 184x15 bitmap with a
    ''' dark border and stores it in bmp1. It draws nothing onto e.Graphics. The pen, brushes, font
    ''' and Graphics are disposed here, but the bitmap is kept because bmp1 holds it.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim bm As New Bitmap(184, 15)
        Dim og As Graphics = Graphics.FromImage(bm)
        Dim f As New Font("Arial Narrow", 8, FontStyle.Regular)
        Dim s As SizeF = og.MeasureString(" " & txt_tip, f)
        Dim area As New RectangleF(0, 0, 184, 15)
        Dim p As Pen = New Pen(Color.FromArgb(91, 91, 91))
        Dim b1, b2 As SolidBrush
        b1 = New SolidBrush(Color.FromArgb(91, 91, 91))
        b2 = New SolidBrush(Color.FromArgb(226, 226, 226))
        og.FillRectangle(b2, 0, 0, 184, 15)
        og.DrawRectangle(p, 1, 1, 182, 12)
        og.DrawString(" " & txt_tip, f, b1, area)
        b1.Dispose()
        b2.Dispose()
        p.Dispose()
        f.Dispose()
        og.Dispose()
        bmp1 = bm
    End Sub


End Class

' Runs the statistics and unit-converter screens of the calculator form. The statistics panel is
' an array of picture buttons built once by Create_Satistics_Matrix, and every button routes
' through Stats_Click by its Text. Key, edit and clear actions work in two modes chosen by
' PanelInput.Visible: they edit TextBox1 (the N value) while the input panel shows, and the
' selected C1FlexGrid1 cell otherwise. Statsbtn must exist before
' Set_Location_Stats_Matrix_NumericPad or Hide_Statistics_Button index it. The unit converter
' fills its property list from tbProperty on first entry, and Unit_Click then dispatches its
' buttons by text.
Imports Microsoft.WindowsCE.Forms
Imports System.ComponentModel
Imports InTheHand.Data.Adoce
Imports System.Data
Imports C1.Win.C1FlexGrid
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Partial Public Class MxCalcSE
    Inherits System.Windows.Forms.Form

#Region "Subroutine Event"

    ''' <summary>
    ''' OK applies the typed value only when Category is 5. Empty text keeps Val_N and copies it
    ''' into Last_N. A value above 512 is clamped to 512 without touching Last_N. Otherwise Last_N
    ''' takes the old size and Val_N the new one. Example: with Val_N=10, typing "600" gives
    ''' Val_N=512 and leaves Last_N as it was. CInt on non-numeric text throws, and nothing here
    ''' catches it.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Select Case Category
            Case 5
                If TextBox1.Text = "" Then
                    Last_N = Val_N
                ElseIf CInt(TextBox1.Text) > 512 Then
                    Val_N = 512
                Else
                    Last_N = Val_N
                    Val_N = CInt(TextBox1.Text)

                End If

                ' The grid is rebuilt and then restyled, in that order, before the label reports
                ' the new N.
                Populate_Grid()
                Apply_Style()
                Label6.Text = "N :" & Val_N
            Case 4
        End Select
        ' The panel is hidden for every category. This also returns Key_BoardClick and Edit_Click
        ' to grid editing, since both test PanelInput.Visible.
        PanelInput.Visible = False

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        PanelInput.Visible = False
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PanelInput.Visible = False
    End Sub

    ''' <summary>
    ''' Filters keys typed into the grid. Backspace (8), minus (45), period (46) and digits 48–57
    ''' pass through. Enter (13) and every other key are marked handled, so they are dropped.
    ''' </summary>
    Private Sub C1FlexGrid1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1FlexGrid1.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13
                e.Handled = True
            Case 8
            Case 45
            Case 46
            Case 48 To 57
            Case Else
                e.Handled = True
        End Select

    End Sub
    ''' <summary>
    ''' Delete action. In input mode it removes the character before the caret, or the one at the
    ''' caret when the caret is at the start. Example: "123" with the caret at 2 becomes "13". In
    ''' grid mode it writes two spaces into the selected cell instead of emptying it. Any error is
    ''' swallowed.
    ''' </summary>
    Private Sub Edit_Click()
        Try
            If PanelInput.Visible Then

                If TextBox1.SelectionStart > 0 Then
                    TextBox1.Select(TextBox1.SelectionStart - 1, 1)
                    TextBox1.SelectedText = ""
                ElseIf TextBox1.Text.Length > 0 Then
                    TextBox1.Select(TextBox1.SelectionStart, 1)
                    TextBox1.SelectedText = ""
                End If

            Else


                Dim str_Data As String
                str_Data = "  "
                C1FlexGrid1.SetData(C1FlexGrid1.RowSel, C1FlexGrid1.ColSel, str_Data)

            End If
        Catch
        End Try


    End Sub

    ''' <summary>
    ''' Clear-all. In input mode it only empties the textbox. In grid mode it acts only when Val_N
    ''' &gt; 0: it empties arrlst and zeroes Last_N before the grid is rebuilt. Val_N is kept, so
    ''' the grid keeps its size.
    ''' </summary>
    Private Sub cmdClrAll_Click()
        If PanelInput.Visible Then
            TextBox1.Text = ""
        Else
            If Val_N > 0 Then
                arrlst.Clear()
                Last_N = 0

                Populate_Grid()
                Apply_Style()

            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles digit, "." and "+/-" keys from the on-screen pad.
    ''' </summary>
    Public Sub Key_BoardClick(ByVal btn As String)
        Try
            If PanelInput.Visible Then
                TextBox1.Focus()

                ' Both branches insert the digit at the caret, replacing any selection, so a
                ' leading "0" is kept. Non-numeric keys do nothing in input mode.
                If IsNumeric(btn) Then
                    If TextBox1.Text = "" Or TextBox1.Text = "0" Then
                        TextBox1.SelectedText = btn
                    Else
                        TextBox1.SelectedText = btn
                    End If
                End If
            Else
                Dim str_txt As String
                str_txt = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, C1FlexGrid1.Col)
                If IsNumeric(btn) Then
                    ' A cell showing "" or "0" is replaced by the digit; any other content gets
                    ' the digit appended. Example: "0" then 7 gives "7", and "12" then 3 gives
                    ' "123".
                    If str_txt = "" Or str_txt = "0" Then
                        C1FlexGrid1.SetData(C1FlexGrid1.Row, C1FlexGrid1.Col, btn)
                    Else
                        C1FlexGrid1.SetData(C1FlexGrid1.Row, C1FlexGrid1.Col, str_txt & btn)
                    End If
                Else
                    If btn = "." Then
                        ' A period is appended only when the cell has none yet.
                        If InStr(str_txt, ".") = 0 Then
                            C1FlexGrid1.SetData(C1FlexGrid1.Row, C1FlexGrid1.Col, str_txt & btn)
                        End If
                    Else
                        If btn = "+/-" Then
                            ' Toggles the sign. With no "-" anywhere, one is prefixed. Otherwise
                            ' the first character is dropped, so "-4.5" becomes "4.5".
                            If InStr(str_txt, "-") = 0 Then
                                C1FlexGrid1.SetData(C1FlexGrid1.Row, C1FlexGrid1.Col, "-" & str_txt)
                            Else
                                C1FlexGrid1.SetData(C1FlexGrid1.Row, C1FlexGrid1.Col, str_txt.Substring(1, Len(str_txt) - 1))
                            End If

                        End If

                    End If
                End If

                ' Re-selects the cell just written so the grid's selection stays on it.
                C1FlexGrid1.Select(C1FlexGrid1.Row, C1FlexGrid1.Col)
            End If
        Catch

        End Try

    End Sub


    ''' <summary>
    ''' Enters statistics mode (Category 5). The twelve function-button names go to the portrait or
    ''' landscape layout routine: Device_Type 1 follows bool_Ptrt, Device_Type 2 is always portrait,
    ''' and any other type skips the layout. The keypad is repositioned only when PnlStatistics is
    ''' already visible. Errors are swallowed.
    ''' </summary>
    Private Sub mnu_Statistics_Click()
        Try
            Dim tmp_Btn(11) As String
            tmp_Btn(0) = "SD_SSD"
            tmp_Btn(1) = "MEAN_MEDIAN"
            tmp_Btn(2) = "SUMX_SUMX2"
            tmp_Btn(3) = "AVD_MD"
            tmp_Btn(4) = "DSQ_GM"
            tmp_Btn(5) = "MIN_MAX"
            tmp_Btn(6) = "FACT_N"
            tmp_Btn(7) = "NZ_nCr"
            tmp_Btn(8) = "Z_nPr"
            tmp_Btn(9) = "SHIFT"
            tmp_Btn(10) = "DATA"
            tmp_Btn(11) = "COMMA"


            Category = 5

            Select Case Device_Type
                Case 1
                    If bool_Ptrt Then
                        Potrait_Function_Button(2, 325, 38, 26, 4, 43, tmp_Btn)
                    Else
                        LandScape_Function_Button(2, 325, 38, 26, 240, 49, tmp_Btn)
                    End If
                Case 2
                    Potrait_Function_Button(2, 325, 38, 26, 4, 43, tmp_Btn)
            End Select
            Set_Location_Stats_Finance()

            If PnlStatistics.Visible Then
                Set_Location_Stats_Matrix_NumericPad()
            End If
            Pic_TipTxt.Visible = False
            Tipbtn(1).Visible = False
            Tipbtn(2).Visible = False

        Catch ex As Exception

        End Try
    End Sub
    Public Sub mnu_Matrix()


    End Sub
    ''' <summary>
    ''' Dispatches clicks by the Text set in Create_Satistics_Matrix. Stats_0 to Stats_3 and
    ''' Matrix_0 run the back, size, edit and clear routines. Pad keys go to Key_BoardClick.
    ''' Matrix_2 to Matrix_4 set Matrix_btnClicked to 0 to 2. Matrix_1 and Matrix_5 do nothing. A
    ''' sender that is not a PictureButton fails the cast silently.
    ''' </summary>
    Private Sub Stats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim btn As PictureButton
        Try


            btn = CType(sender, PictureButton)
            Dim btnText As String = btn.Text

            Select Case btnText
                Case "Stats_0", "Matrix_0"
                    Back_Click()

                Case "Stats_1"
                    Size_Click()

                Case "Stats_2"
                    Edit_Click()

                Case "Stats_3"
                    cmdClrAll_Click()

                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", ".", "+/-"
                    Key_BoardClick(btn.Text)


                Case "Matrix_1"
                Case "Matrix_2"
                    Matrix_btnClicked = 0

                Case "Matrix_3"
                    Matrix_btnClicked = 1
                Case "Matrix_4"
                    Matrix_btnClicked = 2

                Case "Matrix_5"
            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the 22 statistics buttons on PnlStatistics, all wired to Stats_Click. Curr_Skin picks
    ''' the normal and pressed image sheets. Copy slices each button's images from those sheets at
    ''' the same (valx, valy) offsets used for layout.
    ''' </summary>
    Public Sub Create_Satistics_Matrix()
        Dim x As Bitmap, y As Bitmap

        If Curr_Skin = 0 Then
            x = New Bitmap(AppPath() & "/Function.gif")
            y = New Bitmap(AppPath() & "/FunctionPressed.gif")
        ElseIf Curr_Skin = 1 Then
            x = New Bitmap(AppPath() & "/Function1.gif")
            y = New Bitmap(AppPath() & "/FunctionPressed1.gif")
        End If

        ' ReDim Statsbtn(21) gives 22 elements, indices 0–21.
        ReDim Statsbtn(21)
        Dim i, y_pos, x_pos As Integer
        For i = 0 To 21
            Statsbtn(i) = New PictureButton
            PnlStatistics.Controls.Add(Statsbtn(i))
            AddHandler Statsbtn(i).Click, AddressOf Stats_Click
        Next
        int_Height = 22
        int_Width = 57

        Dim valx, valy As Integer
        valx = 2
        valy = 488
        x_pos = 3

        Dim tmp_Text As String = "Stats_"
        ' Top row: four 57x22 buttons named Stats_0 to Stats_3 at x = 3, 62, 121 and 180. Their
        ' images come from row 488 of the sheets.
        For i = 0 To 3
            Statsbtn(i).Visible = True
            Statsbtn(i).Text = tmp_Text & i
            Statsbtn(i).Bounds = New Rectangle(x_pos, 3, int_Width, int_Height)
            Statsbtn(i).ForeColor = Color.Black
            Statsbtn(i).BackgroundImage = Copy(x, valx, valy)
            Statsbtn(i).PressedImage = Copy(y, valx, valy)
            valx += 59
            x_pos += 59

        Next
        int_Height = 26
        int_Width = 38

        valx = 2
        valy = 511
        x_pos = 3
        y_pos = 27
        ' Keypad: twelve 38x26 buttons in 39-pixel steps. valx runs 2, 41, 80, 119, 158, 197 and
        ' then 236, which is over 234, so the seventh button wraps. That gives two rows of six, at
        ' y 27 and 54. Text i-3 gives "1" to "12" before 13–15 are relabelled below.
        For i = 4 To 15


            If valx > 234 Then
                valx = 2
                valy += 27
                x_pos = 3
                y_pos += 27

            End If

            Statsbtn(i).Visible = True
            Statsbtn(i).Text = i - 3
            Statsbtn(i).Bounds = New Rectangle(x_pos, y_pos, int_Width - 0, int_Height - 0)
            Statsbtn(i).ForeColor = Color.Black

            Statsbtn(i).BackgroundImage = Copy(x, valx, valy)
            Statsbtn(i).PressedImage = Copy(y, valx, valy)
            valx += 39
            x_pos += 39

        Next

        int_Height = 26
        int_Width = 38

        valx = 2
        valy = 511
        x_pos = 3
        y_pos = 27
        For i = 4 To 15


            If valx > 234 Then
                valx = 2
                valy += 27
                x_pos = 3
                y_pos += 27

            End If

            Statsbtn(i).Visible = True
            Statsbtn(i).Text = i - 3
            Statsbtn(i).Bounds = New Rectangle(x_pos, y_pos, int_Width - 0, int_Height - 0)
            Statsbtn(i).ForeColor = Color.Black

            Statsbtn(i).BackgroundImage = Copy(x, valx, valy)
            Statsbtn(i).PressedImage = Copy(y, valx, valy)
            valx += 39
            x_pos += 39

        Next

        ' Buttons 16–21 start hidden. Hide_Statistics_Button later shows them and hides 0–3.
        For i = 16 To 21
            Statsbtn(i).Visible = False
        Next
        ' Relabels the last three keys, so the pad reads 1–9, 0, "." and "+/-", matching the cases
        ' Stats_Click sends to Key_BoardClick.
        Statsbtn(13).Text = "0"
        Statsbtn(14).Text = "."
        Statsbtn(15).Text = "+/-"

        If Curr_Skin = 0 Then
            PnlStatistics.BackColor = Color.FromArgb(82, 118, 135)
        ElseIf Curr_Skin = 1 Then
            PnlStatistics.BackColor = Color.FromArgb(128, 128, 128)
        End If

        ' The source sheets are disposed only after every slice has been taken from them.
        If x IsNot Nothing Then x.Dispose()
        If y IsNot Nothing Then y.Dispose()

    End Sub
    ''' <summary>
    ''' Shows the panel and moves keypad buttons 4–15 to suit the device and orientation, then sizes
    ''' the panel, labels, grid and input panel. In portrait, x wraps once it passes 234, giving six
    ''' per row at y 27 and 54.
    ''' </summary>
    Private Sub Set_Location_Stats_Matrix_NumericPad()
        PnlStatistics.Visible = True
        PnlStatistics.BringToFront()


        Dim x_pos, y_pos As Integer

        Select Case Device_Type
            Case 1
                If bool_Ptrt Then

                    'Stats
                    x_pos = 3
                    y_pos = 27
                    For i As Integer = 4 To 15

                        If x_pos > 234 Then

                            x_pos = 3
                            y_pos += 27
                        End If
                        Statsbtn(i).Top = y_pos
                        Statsbtn(i).Left = x_pos

                        x_pos += 39
                    Next
                    PnlStatistics.Width = 240
                    PnlStatistics.Height = 275
                    Label6.Top = 82
                    Label7.Top = 82
                    C1FlexGrid1.Top = 102
                    C1FlexGrid1.Height = 153
                    PanelInput.Top = 80
                Else
                    'Stats
                    x_pos = 240
                    y_pos = 3
                    For i As Integer = 4 To 15

                        If x_pos > 280 Then

                            x_pos = 240
                            y_pos += 28
                        End If
                        Statsbtn(i).Top = y_pos
                        Statsbtn(i).Left = x_pos

                        x_pos += 39
                    Next
                    PnlStatistics.Width = 320
                    PnlStatistics.Height = 170
                    Label6.Top = 28
                    Label7.Top = 28
                    C1FlexGrid1.Top = 45
                    C1FlexGrid1.Height = 125
                    PanelInput.Top = 30
                End If

            ' Device_Type 2 uses the portrait keypad with a shorter panel (196) and grid (96). Any
            ' other Device_Type only shows the panel and brings it forward.
            Case 2
                'Stats
                x_pos = 3
                y_pos = 27
                For i As Integer = 4 To 15

                    If x_pos > 234 Then

                        x_pos = 3
                        y_pos += 27
                    End If
                    Statsbtn(i).Top = y_pos
                    Statsbtn(i).Left = x_pos

                    x_pos += 39
                Next
                PnlStatistics.Width = 240
                PnlStatistics.Height = 196
                Label6.Top = 82
                Label7.Top = 82
                C1FlexGrid1.Top = 102
                C1FlexGrid1.Height = 96
                PanelInput.Top = 80
        End Select

        PnlStatistics.BringToFront()

    End Sub
    ''' <summary>
    ''' Swaps the visible set: hides top-row buttons 0–3 and shows 16–21. Create_Satistics_Matrix
    ''' must have run first.
    ''' </summary>
    Public Sub Hide_Statistics_Button()
        Dim i As Integer
        For i = 0 To 3
            Statsbtn(i).Visible = False
        Next
        For i = 16 To 21
            Statsbtn(i).Visible = True
        Next
    End Sub

    ''' <summary>
    ''' Dispatches unit-converter buttons by text, creating the panel first while bool_MenuPnl is
    ''' false. Apart from Unitbtn_6, actions are ignored while Panel_Menu is visible. Pairs 3/7, 4/8
    ''' and 5/9 share an action.
    ''' </summary>
    Private Sub Unit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim btn As PictureButton

        Try
            If Not bool_MenuPnl Then
                Create_Panel()
            End If

            btn = CType(sender, PictureButton)
            Dim btnText As String = btn.Text

            Select Case btnText

                ' Toggles the property list and places it 27 pixels below lbl_Property.
                Case "Unitbtn_0"
                    If Not Panel_Menu.Visible Then
                        Panel3.BringToFront()
                        If Not lst_Prop.Visible Then

                            lst_Prop.Visible = True
                            lst_Prop.Top = lbl_Property.Top + 27
                            lst_Prop.BringToFront()

                        Else
                            lst_Prop.Visible = False
                        End If
                    End If
                Case "Unitbtn_1"
                    If Not Panel_Menu.Visible Then
                        Panel3.BringToFront()
                        txt_From.Focus()
                        ' From and To share one list. str_UnitClicked records which field opened
                        ' it ("From_Unit" or "To_Unit") and is reset to "" when the list closes.
                        If Not lst_From_To.Visible Then
                            str_UnitClicked = "From_Unit"
                            lst_From_To.Visible = True
                            lst_From_To.Top = txt_From.Top + 27
                            lst_From_To.BringToFront()
                        Else
                            str_UnitClicked = ""
                            lst_From_To.Visible = False
                        End If
                    End If
                Case "Unitbtn_2"
                    If Not Panel_Menu.Visible Then
                        Panel3.BringToFront()
                        txt_To.Focus()
                        If Not lst_From_To.Visible Then
                            str_UnitClicked = "To_Unit"
                            lst_From_To.Visible = True
                            lst_From_To.Top = txt_To.Top + 27
                            lst_From_To.BringToFront()
                        Else
                            str_UnitClicked = ""
                            lst_From_To.Visible = False
                        End If
                    End If
                Case "Unitbtn_3", "Unitbtn_7"
                    If Not Panel_Menu.Visible Then
                        ' Inserts the result of Exponent at the caret of the focused field,
                        ' falling back to txt_From when neither field has focus.
                        If txt_From.Focused Then
                            txt_From.SelectedText = Exponent(txt_From.Text)
                        ElseIf txt_To.Focused Then
                            txt_To.SelectedText = Exponent(txt_To.Text)
                        Else
                            txt_From.SelectedText = Exponent(txt_From.Text)

                        End If
                    End If
                Case "Unitbtn_4", "Unitbtn_8"
                    If Not Panel_Menu.Visible Then
                        If Panel4.Visible Then


                            ' Before hiding Panel4, focus goes to txt_From unless a unit field
                            ' already has it, so later keys have a target. Showing the panel calls
                            ' Set_location_K first.
                            If Not txt_From.Focused And Not txt_To.Focused Then
                                txt_From.Focus()
                            End If

                            Panel4.Visible = False
                        Else

                            If Not Panel4.Visible Then
                                Set_location_K()
                                Panel4.Visible = True
                                Panel4.BringToFront()
                            End If
                        End If
                    End If

                Case "Unitbtn_5", "Unitbtn_9"
                    If Not Panel_Menu.Visible Then
                        Delete_Unit()
                    End If

                Case "Unitbtn_6"
                    ' Loads the menu buttons when bool_Menu is false, then toggles Panel_Menu. The
                    ' menu is positioned only when it is being shown, but it is brought to the
                    ' front either way.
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
                    Panel_Menu.BringToFront()

            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enters converter mode (Category 7) and connects Initialize_App if it is not yet connected.
    ''' While bool_Unit is false, it builds the converter and binds lst_Prop to tbProperty sorted by
    ''' TypeName, showing TypeName with PropId as the value. Any exception is swallowed.
    ''' </summary>
    Private Sub mnu_UnitConverter_Click()
        Try
            Category = 7

            If Not Initialize_App.Connected Then
                Initialize_App.Connect()
            End If

            If Not bool_Unit Then
                Create_UnitConverter()

                Dim Adapter As New AdoceDataAdapter("select * from tbProperty order by TypeName asc", con1)
                Dim ds As New DataSet("tbl_Category")
                Adapter.Fill(ds, "tbl_Category")


                lst_Prop.DataSource = ds.Tables("tbl_Category")
                lst_Prop.DisplayMember = "TypeName"
                lst_Prop.ValueMember = "PropId"

                lbl_Property.Text = lst_Prop.Text
                lst_Prop.Visible = False

                ' bool_Loaded is set before the selection handler runs, so that handler sees the
                ' flag already true. It is called directly with Nothing arguments so it acts once
                ' on the initial selection.
                bool_Loaded = True


                lst_Prop_SelectedIndexChanged(Nothing, Nothing)

            End If

            Set_Location_Convert_I()

        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Backspace for the unit fields: it works on txt_From when that has focus, else on txt_To. If
    ''' the field holds one character, both fields are cleared, and the length check that follows
    ''' then finds nothing to delete. Otherwise it removes the character before the caret, or the
    ''' one at the caret at the start. Example: "25" with the caret at the end becomes "2".
    ''' </summary>
    Public Sub Delete_Unit()
        If txt_From.Focused Then

            If Len(txt_From.Text) = 1 Then
                txt_From.Text = ""
                txt_To.Text = ""

            End If

            If Len(txt_From.Text) > 0 Then
                If txt_From.SelectionStart > 0 Then
                    txt_From.Select(txt_From.SelectionStart - 1, 1)
                    txt_From.SelectedText = ""
                ElseIf txt_From.Text.Length > 0 Then
                    txt_From.Select(txt_From.SelectionStart, 1)
                    txt_From.SelectedText = ""
                End If
            End If
        Else
            If Len(txt_To.Text) = 1 Then
                txt_From.Text = ""
                txt_To.Text = ""
            End If

            If Len(txt_To.Text) > 0 Then
                If txt_To.SelectionStart > 0 Then
                    txt_To.Select(txt_To.SelectionStart - 1, 1)
                    txt_To.SelectedText = ""
                ElseIf txt_To.Text.Length > 0 Then
                    txt_To.Select(txt_To.SelectionStart, 1)
                    txt_To.SelectedText = ""
                End If
            End If
        End If

    End Sub
#End Region


End Class

' Converts entered values between units from an embedded unit table and computes four board-etch
' line results on this form. The user picks a unit from a list, unitok_Click looks up that unit
' and the field's base unit in the table, and one of the strnum_ routines converts the matching
' input field into cnv1 to cnv4. frm4BoardEtch_Calc later takes a converted value in place of the
' typed text whenever one is present, and txtValues_TextChanged clears it again when that field is
' edited. strnum picks the field, and the tab index together with xxx_tabpage2 decides whether
' inputs or an output are converted.
Imports System.IO
Imports System.Reflection
Imports System.Resources
Imports System.Math

Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when a unit is confirmed in the list. It resolves the chosen unit against the table,
    ''' converts the selected field, and labels it with the unit. Then it closes the list panel,
    ''' converts the output when that mode is active, and restores the tab.
    ''' </summary>
    Private Sub unitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unitok.Click
        Dim sr1, sr As IO.StreamReader
        Dim strLine, strLine1 As String
        Dim ASSY As [Assembly]
        Dim BaseName As String
        Dim arrListData() As String
        Dim arrListData1() As String
        ' An empty list selection stops here, so FromIndex always holds a unit name beyond this
        ' point.
        If lstbox.Text <> "" Then
            FromIndex = lstbox.Text.ToString()
        Else
            MsgBox("Unit is Not Selected")
            Exit Sub
        End If
        Try
            ''select * from tbUnits where vUnitName='Hz' and sidlab='Elect'
            If TabControl1.SelectedIndex = 0 Then
                str_passwd = "YOUR_PASSWORD"
                BaseName = "EngCalc.tbUnits.txt"
                ASSY = [Assembly].GetExecutingAssembly()
                ' The table is read from the assembly's embedded resource, one comma-separated row
                ' per line. Column 0 is an id, and columns 1 to 3 are read as names and
                ' attributes.
                sr = New IO.StreamReader(ASSY.GetManifestResourceStream(BaseName))
                strLine = sr.ReadLine
                ' Finds the first row whose column 1 is the chosen unit and whose column 3 equals
                ' sidval, and takes its id. An empty line or end of stream ends the loop, because
                ' Nothing compares equal to "" here. If nothing matches, a keeps its earlier
                ' value.
                Do While strLine <> ""
                    arrListData = strLine.Split(",")
                    If arrListData(1) = FromIndex And arrListData(3) = sidval Then
                        Me.a = arrListData(0)
                        Exit Do
                    End If
                    strLine = sr.ReadLine
                Loop
                ' Continues from the row just matched, so it normally stops at once on that same
                ' row and copies its columns 1 and 2 into d and d1.
                Do While strLine <> ""
                    arrListData = strLine.Split(",")
                    If arrListData(0) = Me.a Then
                        Me.d = arrListData(1)
                        Me.d1 = arrListData(2)
                        Exit Do
                    End If
                    strLine = sr.ReadLine
                Loop
                sr.Close()

                ' A second reader starts again at the top, because the row for strfirmdi may lie
                ' before the one found above. f, f1 and f3 become the target side of the
                ' conversion.
                sr1 = New System.IO.StreamReader(ASSY.GetManifestResourceStream(BaseName))
                strLine1 = sr1.ReadLine
                Do While strLine1 <> ""
                    arrListData1 = strLine1.Split(",")
                    If arrListData1(0) = strfirmdi Then
                        Me.f = arrListData1(1)
                        Me.f1 = arrListData1(2)
                        Me.f3 = arrListData1(3)
                        Exit Do
                    End If

                    strLine1 = sr1.ReadLine()
                Loop
                sr1.Close()
                ' All four are called, but each acts only when strnum equals its own index, so at
                ' most one field is converted.
                Call strnum_zero()
                Call strnum_one()
                Call strnum_two()
                Call strnum_three()
                ' Each form id has its own set of labels for fields 0 to 3. The label for field
                ' strnum gets the chosen unit name d appended in brackets, for example txtlbl1 +
                ' "(" + d + ")".
                If formid_elect = 448 Then
                    If Len(Me.a) <> 0 Then
                        If strnum = 0 Then
                            lblValues6.Text = txtlbl1 + "(" + Me.d + ")"
                        End If
                    End If
                ElseIf formid_elect = 449 Then
                    If Len(Me.a) <> 0 Then
                        If strnum = 0 Then
                            lblValues1.Text = txtlbl1 + "(" + Me.d + ")"
                        End If

                    End If
                ElseIf formid_elect = 451 Then
                    If Len(Me.a) <> 0 Then
                        If strnum = 0 Then
                            lblValues2.Text = txtlbl1 + "(" + Me.d + ")"
                        End If
                        If strnum = 1 Then
                            lblValues3.Text = txtlbl2 + "(" + Me.d + ")"
                        End If
                        If strnum = 2 Then
                            lblValues4.Text = txtlbl3 + "(" + Me.d + ")"
                        End If
                    End If

                ElseIf formid_elect = 450 Then
                    If Len(Me.a) <> 0 Then
                        If strnum = 0 Then
                            lblValues6.Text = txtlbl1 + "(" + Me.d + ")"
                        End If
                        If strnum = 1 Then
                            lblValues7.Text = txtlbl2 + "(" + Me.d + ")"
                        End If
                    End If
                ElseIf formid_elect = 444 Then
                    If Len(Me.a) <> 0 Then
                        If strnum = 0 Then
                            lblValues4.Text = txtlbl1 + "(" + Me.d + ")"

                        End If
                        If strnum = 1 Then
                            lblValues5.Text = txtlbl2 + "(" + Me.d + ")"

                        End If
                    End If
                ElseIf formid_elect = 446 Then
                    If Len(Me.a) <> 0 Then
                        If strnum = 0 Then
                            lblValues6.Text = txtlbl1 + "(" + Me.d + ")"

                        End If
                    End If
                ElseIf formid_elect = 447 Then
                    If Len(Me.a) <> 0 Then
                        If strnum = 0 Then
                            lblValues1.Text = txtlbl1 + "(" + Me.d + ")"
                        End If
                        If strnum = 1 Then
                            lblValues2.Text = txtlbl2 + "(" + Me.d + ")"
                        End If
                        If strnum = 2 Then
                            lblValues3.Text = txtlbl3 + "(" + Me.d + ")"
                        End If
                        If strnum = 3 Then
                            lblValues4.Text = txtlbl4 + "(" + Me.d + ")"
                        End If

                    End If
                End If
            End If


        Catch

        Finally
            ' This cleanup always runs, even after a swallowed error. It hides the unit list and
            ' shows the tab control again, matching butcnl_Click.
            Try
                lstbox.Items.Clear()
                lstbox.Visible = False
                Panel4lst.Visible = False
                TabControl1.Visible = True
                Panel4lst.Hide()
            Catch
            End Try
        End Try
        ' In output mode on the second tab, the result text txt_oput is converted from unit_from
        ' into the chosen unit and only shown. The four degree units take the doconvert_temp path,
        ' and every other unit goes through DoConvert with sidval.
        If xxx_tabpage2 = 1 And TabControl1.SelectedIndex = 1 Then
            Try
                ''checking the from unit
                If unit_from = "°C" Or unit_from = "°F" Or unit_from = "°K" Or unit_from = "°R" Then
                    MsgBox(txt_oput + " " + unit_from + "=" + CStr(
                       doconvert_temp(CSng(txt_oput), unit_from, FromIndex)) + " " + FromIndex, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
                Else
                    MsgBox(txt_oput + " " + unit_from + "=" + CStr(
                      DoConvert(txt_oput, unit_from, FromIndex, sidval)) + " " + FromIndex, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")

                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            End Try
        End If
        ' Returns to the tab recorded in tabpage_remain. Selecting the list may have moved focus
        ' away from that tab.
        If tabpage_remain = 0 Then
            TabControl1.SelectedIndex = 0
        ElseIf tabpage_remain = 1 Then
            TabControl1.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Closes the unit list without converting anything.
    ''' </summary>
    Private Sub butcnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butcnl.Click
        lstbox.Items.Clear()
        lstbox.Visible = False
        Panel4lst.Visible = False
        TabControl1.Visible = True
        Panel4lst.Hide()
    End Sub

    ''' <summary>
    ''' Converts input field 0 when strnum is 0. The value is copied into c, then converted from
    ''' unit d into unit f, and the result is kept in cnv1 for frm4BoardEtch_Calc. strnum_one,
    ''' strnum_two and strnum_three repeat this pattern for fields 1 to 3, using c1 to c3 and cnv2
    ''' to cnv4.
    ''' </summary>
    Public Sub strnum_zero()
        If strnum = 0 Then
            c = txt1
            ' In output mode no input is converted. c keeps the copied text and cnv1 keeps
            ' whatever it held before.
            If xxx_tabpage2 = 1 And TabControl1.SelectedIndex = 1 Then
                Exit Sub
            End If
            cnv1 = Nothing
            ' These four table ids use doconvert_temp with a Single value. Every other id goes
            ' through DoConvert, which also receives f3.
            If Me.a = "1021" Or Me.a = "1015" Or Me.a = "1017" Or Me.a = "1020" Then
                cnv1 = CStr(
                  doconvert_temp(CSng(c), d, f))
                MsgBox(CStr(c) + " " + d + "=" + CStr(cnv1) + " " + f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            Else
                cnv1 = CStr(
                    DoConvert(c, d, f, f3))
                MsgBox(CStr(c) + " " + d + "=" + CStr(cnv1) + " " + f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            End If
            ' c is cleared after use, so a later call cannot reuse the old text.
            c = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Same steps for field 1, storing the result in cnv2, which frm4BoardEtch_Calc reads for
    ''' arrtxtValues(1).
    ''' </summary>
    Public Sub strnum_one()
        If strnum = 1 Then
            c1 = txt2
            If xxx_tabpage2 = 1 And TabControl1.SelectedIndex = 1 Then
                Exit Sub
            End If
            cnv2 = Nothing
            If Me.a = "1021" Or Me.a = "1015" Or Me.a = "1017" Or Me.a = "1020" Then
                cnv2 = CStr(
                  doconvert_temp(CSng(c1), d, f))
                MsgBox(CStr(c1) + " " + d + "=" + CStr(cnv2) + " " + f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            Else
                cnv2 = CStr(
                DoConvert(c1, d, f, f3))
                MsgBox(CStr(c1) + " " + d + "=" + CStr(cnv2) + " " + f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            End If
            c1 = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Same steps for field 2, storing the result in cnv3, which becomes arrtxtValues(2).
    ''' </summary>
    Public Sub strnum_two()
        If strnum = 2 Then
            c2 = txt3
            If xxx_tabpage2 = 1 And TabControl1.SelectedIndex = 1 Then
                Exit Sub
            End If
            cnv3 = Nothing
            If Me.a = "1021" Or Me.a = "1015" Or Me.a = "1017" Or Me.a = "1020" Then
                cnv3 = CStr(
                  doconvert_temp(CSng(c2), d, f))
                MsgBox(CStr(c2) + " " + d + "=" + CStr(cnv3) + " " + f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            Else
                cnv3 = CStr(
                DoConvert(c2, d, f, f3))
                MsgBox(CStr(c2) + " " + d + "=" + CStr(cnv3) + " " + f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            End If
            c2 = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Same steps for field 3, storing the result in cnv4. frm4BoardEtch_Calc does not read cnv4.
    ''' </summary>
    Public Sub strnum_three()
        If strnum = 3 Then
            c3 = txt4
            If xxx_tabpage2 = 1 And TabControl1.SelectedIndex = 1 Then
                Exit Sub
            End If
            cnv4 = Nothing
            If Me.a = "1021" Or Me.a = "1015" Or Me.a = "1017" Or Me.a = "1020" Then
                cnv4 = CStr(
                  doconvert_temp(CSng(c3), d, f))
                MsgBox(CStr(c3) + " " + d + "=" + CStr(cnv4) + " " + f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            Else
                cnv4 = CStr(
                DoConvert(c3, d, f, f3))
                MsgBox(CStr(c3) + " " + d + "=" + CStr(cnv4) + " " + f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            End If
            c3 = Nothing
        End If
    End Sub
    ''' <summary>
    ''' A value typed anew into a field replaces the one taken through the unit list for it.
    ''' </summary>
    Private Sub txtValues_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.TextChanged, txtValues1.TextChanged, txtValues2.TextChanged, txtValues3.TextChanged
        ' Each text box is paired with the converted value of the same index. Once that value is
        ' cleared, the calculation uses the typed text again.
        If sender Is txtValues0 Then cnv1 = Nothing
        If sender Is txtValues1 Then cnv2 = Nothing
        If sender Is txtValues2 Then cnv3 = Nothing
        If sender Is txtValues3 Then cnv4 = Nothing
    End Sub
    ''' <summary>
    ''' Computes the four outputs in dependency order: Vwiref feeds h0, and h0 feeds beff and Zy.
    ''' Each result goes into arrFieldValues(3 to 6) and is shown through fun_output_converted and
    ''' Ans_Format_function. When the run succeeds, the view switches to the output tab.
    ''' </summary>
    Public Sub frm4BoardEtch_Calc()
        Dim beff, h0, Vwiref, alpha As Double

        If cboval0.Text = Nothing Then
            MsgBox("First,select the item ")
            Exit Sub
        Else
            ' The combo position, not its text, sets alpha. Indices 0 to 3 give 0.35, 0.7, 1.4 and
            ' 2.8, and any other index leaves alpha at 0.
            Vwire = CStr(cboval0.SelectedIndex)

        End If
        If Vwire = 0 Then
            alpha = 0.35

        ElseIf Vwire = 1 Then
            alpha = 0.7

        ElseIf Vwire = 2 Then
            alpha = 1.4

        ElseIf Vwire = 3 Then
            alpha = 2.8

        End If


        ' All three inputs must be present and numeric, otherwise nothing is computed and the
        ' outputs keep their earlier values.
        If txtValues0.Text = Nothing Or txtValues1.Text = Nothing Or txtValues2.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
        ElseIf Not (IsNumeric(txtValues0.Text)) Or Not (IsNumeric(txtValues1.Text)) Or Not (IsNumeric(txtValues2.Text)) Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
        Else

            ' The working arrays are reset on every run, so values from an earlier calculation
            ' cannot leak into this one.
            arrtxtValues(0) = ""
            arrtxtValues(1) = ""
            arrtxtValues(2) = ""
            arrtxtValues(3) = ""
            ''------------code added for display unit 02-Jan-08
            uval_converted(0) = ""
            uval_converted(1) = ""
            uval_converted(2) = ""
            uval_converted(3) = ""
            ''-------------------------------------------------------------------
            output_converted(0) = ""
            output_converted(1) = ""
            output_converted(2) = ""
            output_converted(3) = ""

            ''-------------------- conversion of units------------------------------
            If Len(strnum) = 0 Then
                arrtxtValues(0) = CStr(txtValues0.Text)
                arrtxtValues(1) = CStr(txtValues1.Text)
                arrtxtValues(2) = CStr(txtValues2.Text)


            Else
                If Len(Me.cnv1) <> 0 Then
                    arrtxtValues(0) = Me.cnv1

                    ''-------------------------------------------------------------------
                Else
                    arrtxtValues(0) = CStr(txtValues0.Text)

                End If
                If Len(Me.cnv2) <> 0 Then
                    arrtxtValues(1) = Me.cnv2

                    ''-------------------------------------------------------------------
                Else
                    arrtxtValues(1) = CStr(txtValues1.Text)

                End If
                If Len(Me.cnv3) <> 0 Then
                    arrtxtValues(2) = Me.cnv3

                    ''-------------------------------------------------------------------
                Else
                    arrtxtValues(2) = CStr(txtValues2.Text)

                End If


            End If
            ' The formulas read inputs through fun_uval_converted rather than arrtxtValues.
            ' Example: with field 2 at 5 and alpha 1.4, Vwiref = |5 - 2.8| = 2.2.
            Vwiref = Math.Abs(CDbl(fun_uval_converted(2)) - 2 * alpha)
            arrFieldValues(5) = Vwiref
            txtValOP2.Text = CStr(Ans_Format_function(fun_output_converted(5)))

            ' Continuing the example with field 1 at 3: h0 = 3 + (1.4 / 3.14159) * ln(2 * 2.2 /
            ' 1.4 + 1), which is about 3 + 0.4456 * 1.4214, or about 3.633.
            h0 = Math.Abs(CDbl(fun_uval_converted(1))) + alpha / 3.14159 * Log(2 * Vwiref / alpha + 1)
            arrFieldValues(4) = h0
            txtValOP1.Text = CStr(Ans_Format_function(fun_output_converted(4)))

            '============================================================================

            Dim Zy As Double
            ' The branch is chosen by the ratio of field 1 to field 2 as held in arrtxtValues. In
            ' the example, 3 / 5 = 0.6, so the first branch is taken.
            If CDbl(arrtxtValues(1)) / CDbl(arrtxtValues(2)) < 1 Then


                ' VB's / operator is floating-point division, so -1 / 2 is -0.5 and the exponent
                ' takes a reciprocal square root. Field 0 acts as the permittivity-like term,
                ' field 2 as the height-like term, and h0 as the width-like term.
                beff = (CDbl(fun_uval_converted(0)) + 1) / 2 + (CDbl(fun_uval_converted(0)) - 1) / 2 * ((1 + 12 * CDbl(fun_uval_converted(2)) / h0) ^ (-1 / 2) + 0.04 * (1 - h0 / CDbl(fun_uval_converted(2))) ^ 2)
                Zy = (60 / Sqrt(beff)) * Log(8 * CDbl(fun_uval_converted(2)) / h0 + 0.25 * h0 / CDbl(fun_uval_converted(2)))

            Else


                beff = (CDbl(fun_uval_converted(0)) + 1) / 2 + (CDbl(fun_uval_converted(0)) - 1) / 2 * (1 + 12 * CDbl(fun_uval_converted(2)) / h0) ^ (-1 / 2)
                ' For a ratio of 1 or more, the wide-strip form is used, with 377 divided by
                ' sqrt(beff) times a width/height term.
                Zy = 377 / (Sqrt(beff) * (h0 / CDbl(fun_uval_converted(2)) + 1.393 + 0.667 * Log(h0 / CDbl(fun_uval_converted(2)) + 1.444)))
            End If
            ' beff and Zy are stored only after the branch, so both outputs always come from the
            ' same branch.
            arrFieldValues(3) = beff
            txtValOP0.Text = CStr(Ans_Format_function(fun_output_converted(3)))


            arrFieldValues(6) = Zy
            txtValOP3.Text = CStr(Ans_Format_function(fun_output_converted(6)))
            ' Shows a hint until the user answers No. flgtemp_elect then becomes 1 and stops the
            ' prompt on later runs.
            If flgtemp_elect = 0 Then
                msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- CYVELOR Tech")
                If msgbox_yn_elect = MsgBoxResult.Yes Then
                    flgtemp_elect = 0
                ElseIf msgbox_yn_elect = MsgBoxResult.No Then
                    flgtemp_elect = 1
                End If

            End If
            ''-------------------- end code---------------------------------------------------------------------------------------------------------------------------
            TabControl1.SelectedIndex = 1


        End If
    End Sub



End Class

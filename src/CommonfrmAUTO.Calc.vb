' Runs the form's five automatic calculations and shows their results on a second tab.
' funCalculation picks one calculation by formid_elect. Each calculation checks the input boxes
' and clears the shared arrays arrtxtValues, uval_converted and output_converted at indices 0 to
' 3. It then fills arrtxtValues from the boxes or from the converted values cnv1 to cnv4, computes
' a result into arrFieldValues, and writes it out through fun_output_converted and
' Ans_Format_function. strnum_two and strnum_three fill cnv3 and cnv4 when registry.strnum is 2 or
' 3, and the TextChanged handler discards a converted value once its box is edited. Closing the
' form resets registry.strnum, so later calculations read the boxes directly until it is set
' again.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when registry.strnum is 2. It converts registry.txt3 and keeps the result in cnv3,
    ''' which the calculations use for the third input (index 2) in place of txtValues2.Text.
    ''' </summary>
    Sub strnum_two()
        If registry.strnum = 2 Then
            c2 = registry.txt3
            ' With xxx_tabpage2 at 1 while the output tab (index 1) is showing, no conversion is
            ' made and cnv3 keeps whatever it held before.
            If xxx_tabpage2 = 1 And TabControl1.SelectedIndex = 1 Then
                Exit Sub
            End If
            cnv3 = Nothing
            ' These four codes of a take the doconvert_temp path, which gets the value as a Single
            ' through CSng. Every other code goes through DoConvert with a Double and the extra
            ' argument f3. A non-numeric c2 makes either cast throw.
            If a = "1021" Or a = "1015" Or a = "1017" Or a = "1020" Then
                cnv3 = ModStaticForms.doconvert_temp(CSng(c2), d, f)
                MsgBox(c2 & " " & d & "=" & cnv3 & " " & f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            Else
                cnv3 = ModStaticForms.DoConvert(CDbl(c2), d, f, f3)
                MsgBox(c2 & " " & d & "=" & cnv3 & " " & f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            End If
            ' Cleared once the conversion has been shown, so the raw text does not stay behind in
            ' c2.
            c2 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same steps as strnum_two, but for registry.strnum 3: registry.txt4 is converted into cnv4,
    ''' which stands in for txtValues3.Text, the fourth input.
    ''' </summary>
    Sub strnum_three()
        If registry.strnum = 3 Then
            c3 = registry.txt4
            ' The same early exit as in strnum_two leaves cnv4 unchanged.
            If xxx_tabpage2 = 1 And TabControl1.SelectedIndex = 1 Then
                Exit Sub
            End If
            cnv4 = Nothing
            If a = "1021" Or a = "1015" Or a = "1017" Or a = "1020" Then
                cnv4 = ModStaticForms.doconvert_temp(CSng(c3), d, f)
                MsgBox(c3 & " " & d & "=" & cnv4 & " " & f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            Else
                cnv4 = ModStaticForms.DoConvert(CDbl(c3), d, f, f3)
                MsgBox(c3 & " " & d & "=" & cnv4 & " " & f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            End If
            c3 = Nothing
        End If
    End Sub
    ''' <summary>
    ''' A value typed anew into a field replaces the one taken through the unit list for it.
    ''' </summary>
    Private Sub txtValues_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.TextChanged, txtValues1.TextChanged, txtValues2.TextChanged, txtValues3.TextChanged
        ' The pairing is offset by one: box 0 goes with cnv1 and box 3 with cnv4. This matches how
        ' the calculations read cnv1 to cnv4 into arrtxtValues(0) to arrtxtValues(3).
        If sender Is txtValues0 Then cnv1 = Nothing
        If sender Is txtValues1 Then cnv2 = Nothing
        If sender Is txtValues2 Then cnv3 = Nothing
        If sender Is txtValues3 Then cnv4 = Nothing
    End Sub

    Sub Auto1_Calc()

        ' Only the three boxes this calculation reads are checked, so txtValues3 may stay empty.
        If txtValues0.Text = vbNullString Or txtValues1.Text = vbNullString Or txtValues2.Text = vbNullString Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If

        'If input is numeric


        If IsNumeric(txtValues0.Text) = False Or IsNumeric(txtValues1.Text) = False Or IsNumeric(txtValues2.Text) = False Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If

        ' Cleared before each run so that values from an earlier calculation, which may have
        ' filled index 3, cannot leak into this one.
        arrtxtValues(0) = ""
        arrtxtValues(1) = ""
        arrtxtValues(2) = ""
        arrtxtValues(3) = ""
        uval_converted(0) = ""
        uval_converted(1) = ""
        uval_converted(2) = ""
        uval_converted(3) = ""
        output_converted(0) = ""
        output_converted(1) = ""
        output_converted(2) = ""
        output_converted(3) = ""

        ' With registry.strnum empty or Nothing, Len gives 0 and the raw box texts are used.
        ' Otherwise each input falls back to its box only when its converted value is empty.
        If Len(registry.strnum) = 0 Then

            arrtxtValues(0) = txtValues0.Text
            arrtxtValues(1) = txtValues1.Text
            arrtxtValues(2) = txtValues2.Text
        Else
            If Len(cnv1) <> 0 Then
                arrtxtValues(0) = cnv1
            Else
                arrtxtValues(0) = txtValues0.Text
            End If
            If Len(cnv2) <> 0 Then
                arrtxtValues(1) = cnv2
            Else
                arrtxtValues(1) = txtValues1.Text
            End If
            If Len(cnv3) <> 0 Then
                arrtxtValues(2) = cnv3
            Else
                arrtxtValues(2) = txtValues2.Text
            End If
        End If


        Dim alpha As Double
        Dim temp As Double

        Dim horizontal As Double
        Dim vertical As Double

        ' The bearing difference is in degrees and Math.PI / 180 turns it into radians. The result is
        ' rounded to a whole number. With bearings 30 and 60 and a distance of 100, sin(pi / 6) is
        ' 0.5, so horizontal is 50 and vertical is 87.
        horizontal = System.Math.Round(System.Math.Round(System.Math.Abs(CDbl(fun_uval_converted(2)) * Math.Sin(Math.PI / 180 * System.Math.Abs(CDbl(fun_uval_converted(1)) - CDbl(fun_uval_converted(0)))))))
        vertical = System.Math.Round(System.Math.Round(System.Math.Abs(CDbl(fun_uval_converted(2)) * Math.Cos(Math.PI / 180 * System.Math.Abs(CDbl(fun_uval_converted(1)) - CDbl(fun_uval_converted(0)))))))

        ' The indices written here, 4 and 6, are the ones passed to fun_output_converted below;
        ' the other calculations use their own slots.
        arrFieldValues(4) = horizontal
        arrFieldValues(6) = vertical

        txtValOP1.Text = Ans_Format_function(fun_output_converted(4))
        txtValOP3.Text = Ans_Format_function(fun_output_converted(6))

        alpha = System.Math.Abs(CDbl(fun_uval_converted(1)) - CDbl(fun_uval_converted(0)))
        ' Unlike alpha, temp keeps its sign, and that sign alone picks the side. Bearings 30 then
        ' 60 give temp 30 and "right"; 60 then 30 give -30 and "left".
        temp = CDbl(fun_uval_converted(1)) - CDbl(fun_uval_converted(0))

        If temp < 0 Then
            txtValOP0.Text = "left"
        ElseIf temp > 0 Then
            txtValOP0.Text = "right"
        ElseIf temp = 0 Then
            txtValOP0.Text = "none"
        ElseIf temp = 360 Then
            txtValOP0.Text = "none"
        ElseIf temp = 180 Then
            txtValOP0.Text = "none"
        End If

        ' When alpha is exactly 90 or 270 the result is gain.
        If alpha >= 90 And alpha <= 270 Then
            txtValOP2.Text = "gain"
        ElseIf alpha < 90 Then
            txtValOP2.Text = "loss"
        ElseIf alpha > 270 Then
            txtValOP2.Text = "loss"
        End If

        ' The hint shows while flgtemp_elect is 0. MsgBox returns 6 for Yes, which keeps it on,
        ' and 7 for No, which sets the flag to 1. That hides the hint for every calculation on
        ' this form, since all five share the flag.
        If flgtemp_elect = 0 Then
            msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- CYVELOR Tech")
            If msgbox_yn_elect = 6 Then
                flgtemp_elect = 0
            ElseIf msgbox_yn_elect = 7 Then
                flgtemp_elect = 1
            End If
        End If


        ' Switches to the output tab. strnum_two and strnum_three check this index together with
        ' xxx_tabpage2.
        TabControl1.SelectedIndex = 1
    End Sub

    Sub Auto2_Calc()
        ' SelectedIndex is -1 when nothing is chosen, which falls to the Else branch below.
        Vwire = cboval0.SelectedIndex

        Dim wireresistance As String
        ' Each selected index from 0 to 12 picks a fixed factor. With no selection the index is -1
        ' and the user is asked to select a value first.
        If CDbl(Vwire) = 0 Then
            ' wireresistance is a String, so each factor is stored as text and turned back into a
            ' number by CDbl in the formula.
            wireresistance = 8
        ElseIf CDbl(Vwire) = 1 Then
            wireresistance = 12
        ElseIf CDbl(Vwire) = 2 Then
            wireresistance = 18
        ElseIf CDbl(Vwire) = 3 Then
            wireresistance = 24
        ElseIf CDbl(Vwire) = 4 Then
            wireresistance = 25
        ElseIf CDbl(Vwire) = 5 Then
            wireresistance = 32
        ElseIf CDbl(Vwire) = 6 Then
            wireresistance = 32
        ElseIf CDbl(Vwire) = 7 Then
            wireresistance = 43
        ElseIf CDbl(Vwire) = 8 Then
            wireresistance = 50
        ElseIf CDbl(Vwire) = 9 Then
            wireresistance = 64
        ElseIf CDbl(Vwire) = 10 Then
            wireresistance = 72
        ElseIf CDbl(Vwire) = 11 Then
            wireresistance = 87.1
        ElseIf CDbl(Vwire) = 12 Then
            wireresistance = 1
        Else
            MsgBox("Please select a value first", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If

        ' The selection is checked before the boxes, so a missing selection is reported first.
        If txtValues0.Text = vbNullString Or txtValues1.Text = vbNullString Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If

        'If input is numeric

        If IsNumeric(txtValues0.Text) = False Or IsNumeric(txtValues1.Text) = False Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If

        arrtxtValues(0) = ""
        arrtxtValues(1) = ""
        arrtxtValues(2) = ""
        arrtxtValues(3) = ""
        uval_converted(0) = ""
        uval_converted(1) = ""
        uval_converted(2) = ""
        uval_converted(3) = ""
        output_converted(0) = ""
        output_converted(1) = ""
        output_converted(2) = ""
        output_converted(3) = ""

        ' Only the first two inputs are used here, so cnv3 and cnv4 are ignored.
        If Len(registry.strnum) = 0 Then

            arrtxtValues(0) = txtValues0.Text
            arrtxtValues(1) = txtValues1.Text
        Else
            If Len(cnv1) <> 0 Then
                arrtxtValues(0) = cnv1
            Else
                arrtxtValues(0) = txtValues0.Text
            End If
            If Len(cnv2) <> 0 Then
                arrtxtValues(1) = cnv2
            Else
                arrtxtValues(1) = txtValues1.Text
            End If
        End If

        Dim Ohms, Feet As Double


        ' The 5280 factors cancel, leaving 12 / (input0 * factor). With input0 at 1 and index 0
        ' (factor 8) that is 1.5, which Math.Round takes to the even 2. An input0 of 0 gives
        ' infinity rather than an error.
        Ohms = System.Math.Round(5280 * 12 / (CDbl(fun_uval_converted(0)) * CDbl(wireresistance)) / 5280)
        ' Rounding happens after multiplying by input1, so Feet is not the rounded Ohms times
        ' input1. For example, 1.5 * 10 gives 15, while the rounded Ohms of 2 times 10 would give
        ' 20.
        Feet = System.Math.Round(5280 * 12 / (CDbl(fun_uval_converted(0)) * CDbl(wireresistance)) / 5280 * CDbl(fun_uval_converted(1)))

        arrFieldValues(2) = Ohms
        arrFieldValues(3) = Feet

        txtValOP0.Text = Ans_Format_function(fun_output_converted(2))
        txtValOP1.Text = Ans_Format_function(fun_output_converted(3))

        If flgtemp_elect = 0 Then
            msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- CYVELOR Tech")
            If msgbox_yn_elect = 6 Then
                flgtemp_elect = 0
            ElseIf msgbox_yn_elect = 7 Then
                flgtemp_elect = 1
            End If
        End If

        TabControl1.SelectedIndex = 1
    End Sub

    Sub Auto3_Calc()

        If txtValues0.Text = vbNullString Or txtValues1.Text = vbNullString Or txtValues2.Text = vbNullString Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If

        'If input is numeric


        If IsNumeric(txtValues0.Text) = False Or IsNumeric(txtValues1.Text) = False Or IsNumeric(txtValues2.Text) = False Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If

        arrtxtValues(0) = ""
        arrtxtValues(1) = ""
        arrtxtValues(2) = ""
        arrtxtValues(3) = ""
        uval_converted(0) = ""
        uval_converted(1) = ""
        uval_converted(2) = ""
        uval_converted(3) = ""
        output_converted(0) = ""
        output_converted(1) = ""
        output_converted(2) = ""
        output_converted(3) = ""

        If Len(registry.strnum) = 0 Then

            arrtxtValues(0) = txtValues0.Text
            arrtxtValues(1) = txtValues1.Text
            arrtxtValues(2) = txtValues2.Text
        Else
            If Len(cnv1) <> 0 Then
                arrtxtValues(0) = cnv1
            Else
                arrtxtValues(0) = txtValues0.Text
            End If
            If Len(cnv2) <> 0 Then
                arrtxtValues(1) = cnv2
            Else
                arrtxtValues(1) = txtValues1.Text
            End If
            If Len(cnv3) <> 0 Then
                arrtxtValues(2) = cnv3
            Else
                arrtxtValues(2) = txtValues2.Text
            End If
        End If

        Dim Feet As Double


        ' No rounding is applied here. Inputs 2, 10 and 3 give 10 / 2 * 3 = 15. A first input of 0
        ' gives infinity, or NaN if the second is also 0.
        Feet = (CDbl(fun_uval_converted(1)) / CDbl(fun_uval_converted(0)) * CDbl(fun_uval_converted(2)))

        arrFieldValues(3) = Feet

        txtValOP0.Text = Ans_Format_function(fun_output_converted(3))

        If flgtemp_elect = 0 Then
            msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- CYVELOR Tech")
            If msgbox_yn_elect = 6 Then
                flgtemp_elect = 0
            ElseIf msgbox_yn_elect = 7 Then
                flgtemp_elect = 1
            End If
        End If

        TabControl1.SelectedIndex = 1
    End Sub

    Sub Auto4_Calc()
        ' The choice in cboval0 is copied by index to ComboBox1, and ComboBox1's text, not
        ' cboval0's, is the number that enters the formula. Both lists must therefore stay in the
        ' same order.
        ComboBox1.SelectedIndex = cboval0.SelectedIndex
        If ComboBox1.Text = vbNullString Then
            MsgBox("Please select a value first", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If
        Dim cval0unit As String
        ' This text is converted with CDbl in the formula, so the list entry must be numeric.
        cval0unit = ComboBox1.Text

        If txtValues0.Text = vbNullString Or txtValues1.Text = vbNullString Or txtValues2.Text = vbNullString Or txtValues3.Text = vbNullString Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If

        If IsNumeric(txtValues0.Text) = False Or IsNumeric(txtValues1.Text) = False Or IsNumeric(txtValues2.Text) = False Or IsNumeric(txtValues3.Text) = False Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If
        arrtxtValues(0) = ""
        arrtxtValues(1) = ""
        arrtxtValues(2) = ""
        arrtxtValues(3) = ""
        uval_converted(0) = ""
        uval_converted(1) = ""
        uval_converted(2) = ""
        uval_converted(3) = ""
        output_converted(0) = ""
        output_converted(1) = ""
        output_converted(2) = ""
        output_converted(3) = ""

        If Len(registry.strnum) = 0 Then

            arrtxtValues(0) = txtValues0.Text
            arrtxtValues(1) = txtValues1.Text
            arrtxtValues(2) = txtValues2.Text
            arrtxtValues(3) = txtValues3.Text
        Else
            If Len(cnv1) <> 0 Then
                arrtxtValues(0) = cnv1
            Else
                arrtxtValues(0) = txtValues0.Text
            End If
            If Len(cnv2) <> 0 Then
                arrtxtValues(1) = cnv2
            Else
                arrtxtValues(1) = txtValues1.Text
            End If
            If Len(cnv3) <> 0 Then
                arrtxtValues(2) = cnv3
            Else
                arrtxtValues(2) = txtValues2.Text
            End If
            If Len(cnv4) <> 0 Then
                arrtxtValues(3) = cnv4
            Else
                arrtxtValues(3) = txtValues3.Text
            End If
        End If

        Dim thead As Double

        ' The pairs * 1.0 / 1.0, * 25.4 / 25.4 and * 0.305 / 0.305 cancel, and the two constants
        ' on input0 multiply to about 1. With the list value 100 and inputs 1, 1, 1 and 0, the
        ' result is 0.002083. Input 1 is raised to 4.8655 in the divisor, so 0 there gives
        ' infinity.
        thead = (CDbl(fun_uval_converted(3)) * 1.0 / 1.0) + 0.002083 * ((100 / CDbl(cval0unit)) ^ 1.85) * ((CDbl(fun_uval_converted(0)) * 0.06308352258390108 * 15.852) ^ 1.85) / ((CDbl(fun_uval_converted(1)) * 25.4 / 25.4) ^ 4.8655) * CDbl(fun_uval_converted(2)) * 0.305 / 0.305

        arrFieldValues(4) = thead

        txtValOP0.Text = Ans_Format_function(fun_output_converted(4))

        If flgtemp_elect = 0 Then
            msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- CYVELOR Tech")
            If msgbox_yn_elect = 6 Then
                flgtemp_elect = 0
            ElseIf msgbox_yn_elect = 7 Then
                flgtemp_elect = 1
            End If
        End If

        TabControl1.SelectedIndex = 1
    End Sub

    Sub Auto5_Calc()
        ' As in Auto4_Calc, the first factor comes from ComboBox1 at the index chosen in cboval0.
        ' The second factor is read straight from cboval1's text.
        ComboBox1.SelectedIndex = cboval0.SelectedIndex
        If ComboBox1.Text = vbNullString Then
            MsgBox("Please select a value first", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If
        Dim cval0unit As String
        cval0unit = ComboBox1.Text

        If cboval1.Text = vbNullString Then
            MsgBox("Please select a value first", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If
        Dim cval1unit As String
        cval1unit = cboval1.Text

        If txtValues0.Text = vbNullString Or txtValues1.Text = vbNullString Or txtValues2.Text = vbNullString Or txtValues3.Text = vbNullString Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If

        If IsNumeric(txtValues0.Text) = False Or IsNumeric(txtValues1.Text) = False Or IsNumeric(txtValues2.Text) = False Or IsNumeric(txtValues3.Text) = False Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If

        arrtxtValues(0) = ""
        arrtxtValues(1) = ""
        arrtxtValues(2) = ""
        arrtxtValues(3) = ""
        uval_converted(0) = ""
        uval_converted(1) = ""
        uval_converted(2) = ""
        uval_converted(3) = ""
        output_converted(0) = ""
        output_converted(1) = ""
        output_converted(2) = ""
        output_converted(3) = ""

        If Len(registry.strnum) = 0 Then

            arrtxtValues(0) = txtValues0.Text
            arrtxtValues(1) = txtValues1.Text
            arrtxtValues(2) = txtValues2.Text
            arrtxtValues(3) = txtValues3.Text
        Else
            If Len(cnv1) <> 0 Then
                arrtxtValues(0) = cnv1
            Else
                arrtxtValues(0) = txtValues0.Text
            End If
            If Len(cnv2) <> 0 Then
                arrtxtValues(1) = cnv2
            Else
                arrtxtValues(1) = txtValues1.Text
            End If
            If Len(cnv3) <> 0 Then
                arrtxtValues(2) = cnv3
            Else
                arrtxtValues(2) = txtValues2.Text
            End If
            If Len(cnv4) <> 0 Then
                arrtxtValues(3) = cnv4
            Else
                arrtxtValues(3) = txtValues3.Text
            End If
        End If

        Dim amprs As Double

        ' Inputs 10 and 5 with list values 2 and 4 give 20 / 20 = 1, and inputs 9 and 1 add a
        ' factor of Sqrt(9) = 3, so the result is 3. A negative ratio under the root gives NaN.
        amprs = (CDbl(fun_uval_converted(0)) * CDbl(cval0unit)) / (CDbl(cval1unit) * CDbl(fun_uval_converted(1))) * System.Math.Sqrt((CDbl(fun_uval_converted(2)) / CDbl(fun_uval_converted(3))))

        arrFieldValues(4) = amprs

        txtValOP0.Text = Ans_Format_function(fun_output_converted(4))

        If flgtemp_elect = 0 Then
            msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- CYVELOR Tech")
            If msgbox_yn_elect = 6 Then
                flgtemp_elect = 0
            ElseIf msgbox_yn_elect = 7 Then
                flgtemp_elect = 1
            End If
        End If
        TabControl1.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Any other formid_elect value does nothing and shows no message.
    ''' </summary>
    Sub funCalculation()
        If formid_elect = 858 Then
            Auto1_Calc()
        ElseIf formid_elect = 862 Then
            Auto2_Calc()
        ElseIf formid_elect = 860 Then
            Auto3_Calc()
        ElseIf formid_elect = 863 Then
            Auto4_Calc()
        ElseIf formid_elect = 861 Then
            Auto5_Calc()
        End If
    End Sub

    Private Sub CommonfrmAUTO_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clearing it makes Len(registry.strnum) 0, so later calculations read the boxes directly
        ' instead of cnv1 to cnv4 until registry.strnum is set again.
        registry.strnum = Nothing
    End Sub

End Class

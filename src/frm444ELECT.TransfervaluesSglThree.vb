' Solves for whichever of three related values is missing on this form, given exactly two of the
' three text boxes. Each value is read from its box, or from the shared cnv1–cnv3 strings when
' strnum is non-empty. It is converted from the unit shown (arrUnitNamemetnus) into the unit the
' formula expects (arrUnitNameorig), and the result goes into uval_converted. The formula chosen
' by GlVal fills Iput1, Iput2 or Iput3. That result is converted back into the shown unit through
' output_converted and written, formatted, into the empty box.
Partial Public Class frm444ELECT
    Inherits System.Windows.Forms.Form

    Private Sub Transfervalues_sgl_three()

        Dim t() As String
        Dim ovalue() As Double

        ReDim t(3)
        ReDim ovalue(3)

        ' Exactly two numeric boxes are allowed through. All three filled, or fewer than two
        ' filled, ends the call with a message. Every other combination leaves exactly one box
        ' non-numeric, and that box is the one the code solves for.
        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) Then
            MsgBox("You need only two inputs, please press clear and enter only two inputs", MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            Exit Sub
        ElseIf Not IsNumeric(txtValues1.Text) And Not IsNumeric(txtValues2.Text) And Not IsNumeric(txtValues3.Text) Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) And Not IsNumeric(txtValues2.Text) And Not IsNumeric(txtValues3.Text) Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            Exit Sub
        ElseIf Not IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) And Not IsNumeric(txtValues3.Text) Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            Exit Sub
        ElseIf Not IsNumeric(txtValues1.Text) And Not IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If

        ' The arrays shared with the rest of the form are cleared first. A result left over from
        ' an earlier run would otherwise look like an input to the IsNumeric tests below.
        t(0) = ""
        t(1) = ""
        t(2) = ""
        uval_converted(0) = ""
        uval_converted(1) = ""
        uval_converted(2) = ""
        output_converted(0) = ""
        output_converted(1) = ""
        output_converted(2) = ""
        ' When strnum is empty the raw box text is used. Otherwise each slot takes its cnv string
        ' if that string is non-empty, and falls back to its own box when it is not.
        If Len(strnum) = 0 Then
            t(0) = txtValues1.Text
            t(1) = txtValues2.Text
            t(2) = txtValues3.Text
        Else
            If Len(cnv1) <> 0 Then
                t(0) = cnv1
            Else
                t(0) = txtValues1.Text
            End If
            If Len(cnv2) <> 0 Then
                t(1) = cnv2
            Else
                t(1) = txtValues2.Text
            End If
            If Len(cnv3) <> 0 Then
                t(2) = cnv3
            Else
                t(2) = txtValues3.Text
            End If
        End If
        ' A value is copied unchanged when either unit name is Nothing or both names match. When
        ' the shown unit is a temperature but the original unit is not, uval_converted(0) stays
        ' empty, so this slot counts as missing below.
        If Not t(0) = "" Then
            If arrUnitNamemetnus(0) = Nothing Then 'if metric unit dropdown displays "---" no arrUnitNamemetnus values
                uval_converted(0) = t(0)
            ElseIf arrUnitNameorig(0) = Nothing Then
                uval_converted(0) = t(0)
            ElseIf arrUnitNamemetnus(0) = arrUnitNameorig(0) Then
                uval_converted(0) = t(0)
            ElseIf arrUnitNamemetnus(0) = "°C" Or _
                arrUnitNamemetnus(0) = "°F" Or _
                arrUnitNamemetnus(0) = "°K" Or _
                arrUnitNamemetnus(0) = "°R" Then
                If arrUnitNameorig(0) = "°C" Or _
                    arrUnitNameorig(0) = "°F" Or _
                    arrUnitNameorig(0) = "°K" Or _
                    arrUnitNameorig(0) = "°R" Then
                    ' Temperatures go through doconvert_temp as a Single, from the shown unit to
                    ' the original unit.
                    uval_converted(0) = doconvert_temp(CSng(t(0)), arrUnitNamemetnus(0), arrUnitNameorig(0))
                End If
            Else
                ' Every other unit pair goes through DoConvert_mus_orig, from the shown unit to
                ' the original unit, with names and IDs passed in that order.
                uval_converted(0) = DoConvert_mus_orig(CDbl(t(0)), arrUnitNamemetnus(0), arrUnitNameorig(0), arrUnitIDmetnus(0), arrUnitIDorig(0))
            End If
        End If
        ' Same conversion rules as slot 0, applied to the second value.
        If Not t(1) = "" Then
            If arrUnitNamemetnus(1) = Nothing Then 'if metric unit dropdown displays "---" no arrUnitNamemetnus values
                uval_converted(1) = t(1)
            ElseIf arrUnitNameorig(1) = Nothing Then
                uval_converted(1) = t(1)
            ElseIf arrUnitNamemetnus(1) = arrUnitNameorig(1) Then
                uval_converted(1) = t(1)
            ElseIf arrUnitNamemetnus(1) = "°C" Or _
                arrUnitNamemetnus(1) = "°F" Or _
                arrUnitNamemetnus(1) = "°K" Or _
                arrUnitNamemetnus(1) = "°R" Then
                If arrUnitNameorig(1) = "°C" Or _
                    arrUnitNameorig(1) = "°F" Or _
                    arrUnitNameorig(1) = "°K" Or _
                    arrUnitNameorig(1) = "°R" Then
                    uval_converted(1) = doconvert_temp(CSng(t(1)), arrUnitNamemetnus(1), arrUnitNameorig(1))
                End If
            Else
                uval_converted(1) = DoConvert_mus_orig(CDbl(t(1)), arrUnitNamemetnus(1), arrUnitNameorig(1), arrUnitIDmetnus(1), arrUnitIDorig(1))
            End If
        End If
        ' Same conversion rules as slot 0, applied to the third value.
        If Not t(2) = "" Then
            If arrUnitNamemetnus(2) = Nothing Then 'if metric unit dropdown displays "---" no arrUnitNamemetnus values
                uval_converted(2) = t(2)
            ElseIf arrUnitNameorig(2) = Nothing Then
                uval_converted(2) = t(2)
            ElseIf arrUnitNamemetnus(2) = arrUnitNameorig(2) Then
                uval_converted(2) = t(2)
            ElseIf arrUnitNamemetnus(2) = "°C" Or _
                arrUnitNamemetnus(2) = "°F" Or _
                arrUnitNamemetnus(2) = "°K" Or _
                arrUnitNamemetnus(2) = "°R" Then
                If arrUnitNameorig(2) = "°C" Or _
                    arrUnitNameorig(2) = "°F" Or _
                    arrUnitNameorig(2) = "°K" Or _
                    arrUnitNameorig(2) = "°R" Then
                    uval_converted(2) = doconvert_temp(CSng(t(2)), arrUnitNamemetnus(2), arrUnitNameorig(2))
                End If
            Else
                uval_converted(2) = DoConvert_mus_orig(CDbl(t(2)), arrUnitNamemetnus(2), arrUnitNameorig(2), arrUnitIDmetnus(2), arrUnitIDorig(2))
            End If
        End If

        ' The pairs are tested in a fixed order: 0 and 1, then 0 and 2, then 1 and 2. The first
        ' pair that holds two numbers decides which value is solved.
        If IsNumeric(uval_converted(0)) And IsNumeric(uval_converted(1)) Then
            ' Example: with GlVal 435, 10 and 500 give 10*500/1000 = 5, and with GlVal 436 the
            ' same inputs give 10*500*1.732/1000 = 8.66. For any other GlVal, Iput3 keeps whatever
            ' value it held before.
            If GlVal = 435 Then Iput3 = CDbl(uval_converted(1)) * CDbl(uval_converted(0)) / 1000
            If GlVal = 436 Then Iput3 = CDbl(uval_converted(1)) * CDbl(uval_converted(0)) * 1.732 / 1000
            ovalue(2) = Iput3
            ' The result goes back the other way, from the original unit to the shown unit, so the
            ' unit arguments are reversed compared with the input conversion.
            If arrUnitNameorig(2) = Nothing Then 'if metric unit dropdown displays "---" no arrUnitNamemetnus values
                output_converted(2) = ovalue(2)
            ElseIf arrUnitNamemetnus(2) = Nothing Then
                output_converted(2) = ovalue(2)
            ElseIf arrUnitNameorig(2) = arrUnitNamemetnus(2) Then
                output_converted(2) = ovalue(2)
            ElseIf arrUnitNameorig(2) = "°C" Or _
                arrUnitNameorig(2) = "°F" Or _
                arrUnitNameorig(2) = "°K" Or _
                arrUnitNameorig(2) = "°R" Then
                If arrUnitNamemetnus(2) = "°C" Or _
                    arrUnitNamemetnus(2) = "°F" Or _
                    arrUnitNamemetnus(2) = "°K" Or _
                    arrUnitNamemetnus(2) = "°R" Then
                    ' The Double result passes through a string to a Single here, so digits beyond
                    ' Single precision are dropped on the temperature path.
                    output_converted(2) = doconvert_temp(CSng(CStr(ovalue(2))), arrUnitNameorig(2), arrUnitNamemetnus(2))
                End If
            Else
                output_converted(2) = DoConvert_mus_orig(CDbl(CStr(ovalue(2))), arrUnitNameorig(2), arrUnitNamemetnus(2), arrUnitIDorig(2), arrUnitIDmetnus(2))
            End If

            ' Only the box that was empty is overwritten. The call then stops so that no later
            ' pair runs.
            txtValues3.Text = Ans_Format_function(output_converted(2))
            Exit Sub
        End If

        If IsNumeric(uval_converted(0)) And IsNumeric(uval_converted(2)) Then
            ' Example: with GlVal 435, a third value of 5 and a first value of 10 give 5*1000/10 =
            ' 500. A first value of zero makes this a division by zero.
            If GlVal = 435 Then Iput2 = (CDbl(uval_converted(2)) * 1000 / CDbl(uval_converted(0)))
            If GlVal = 436 Then Iput2 = (CDbl(uval_converted(2)) * 1000 / (CDbl(uval_converted(0)) * 1.732))
            ovalue(1) = Iput2
            If arrUnitNameorig(1) = Nothing Then 'if metric unit dropdown displays "---" no arrUnitNamemetnus values
                output_converted(1) = ovalue(1)
            ElseIf arrUnitNamemetnus(1) = Nothing Then
                output_converted(1) = ovalue(1)
            ElseIf arrUnitNameorig(1) = arrUnitNamemetnus(1) Then
                output_converted(1) = ovalue(1)
            ElseIf arrUnitNameorig(1) = "°C" Or _
                arrUnitNameorig(1) = "°F" Or _
                arrUnitNameorig(1) = "°K" Or _
                arrUnitNameorig(1) = "°R" Then
                If arrUnitNamemetnus(1) = "°C" Or _
                    arrUnitNamemetnus(1) = "°F" Or _
                    arrUnitNamemetnus(1) = "°K" Or _
                    arrUnitNamemetnus(1) = "°R" Then
                    output_converted(1) = doconvert_temp(CSng(CStr(ovalue(1))), arrUnitNameorig(1), arrUnitNamemetnus(1))
                End If
            Else
                output_converted(1) = DoConvert_mus_orig(CDbl(CStr(ovalue(1))), arrUnitNameorig(1), arrUnitNamemetnus(1), arrUnitIDorig(1), arrUnitIDmetnus(1))
            End If

            ' Writes the solved second value into its box and ends the call.
            txtValues2.Text = Ans_Format_function(output_converted(1))
            Exit Sub

        End If

        ' Example: with GlVal 436, a third value of 8.66 and a second value of 500 give
        ' 8.66*1000/(500*1.732) = 10. This reverses the worked case on the first pair.
        If IsNumeric(uval_converted(1)) And IsNumeric(uval_converted(2)) Then
            If GlVal = 435 Then Iput1 = (CDbl(uval_converted(2)) * 1000 / CDbl(uval_converted(1)))
            If GlVal = 436 Then Iput1 = (CDbl(uval_converted(2)) * 1000 / (CDbl(uval_converted(1)) * 1.732))
            ovalue(0) = Iput1
            If arrUnitNameorig(0) = Nothing Then 'if metric unit dropdown displays "---" no arrUnitNamemetnus values
                output_converted(0) = ovalue(0)
            ElseIf arrUnitNamemetnus(0) = Nothing Then
                output_converted(0) = ovalue(0)
            ElseIf arrUnitNameorig(0) = arrUnitNamemetnus(0) Then
                output_converted(0) = ovalue(0)
            ElseIf arrUnitNameorig(0) = "°C" Or _
                arrUnitNameorig(0) = "°F" Or _
                arrUnitNameorig(0) = "°K" Or _
                arrUnitNameorig(0) = "°R" Then
                If arrUnitNamemetnus(0) = "°C" Or _
                    arrUnitNamemetnus(0) = "°F" Or _
                    arrUnitNamemetnus(0) = "°K" Or _
                    arrUnitNamemetnus(0) = "°R" Then
                    output_converted(0) = doconvert_temp(CSng(CStr(ovalue(0))), arrUnitNameorig(0), arrUnitNamemetnus(0))
                End If
            Else
                output_converted(0) = DoConvert_mus_orig(CDbl(CStr(ovalue(0))), arrUnitNameorig(0), arrUnitNamemetnus(0), arrUnitIDorig(0), arrUnitIDmetnus(0))
            End If
            ' Writes the solved first value into its box. Reaching End Sub without a match leaves
            ' all boxes as they were.
            txtValues1.Text = Ans_Format_function(output_converted(0))
            Exit Sub
        End If
    End Sub

End Class

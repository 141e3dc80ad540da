' Solves a four-term proportion in which the first term times the fourth equals the second times
' the third, and fills whichever of the four text boxes was left blank. Auto_809 first requires
' exactly three numeric boxes, then takes each raw value from its box or, when strnum is
' non-empty, from the matching cnv field. Each given value is converted from its arrUnitNamemetnus
' unit into its arrUnitNameorig unit. The missing term is then computed in those units, converted
' back the other way, and formatted into its box. The form-level arrays uval_converted and
' output_converted are reset on each run, and one Iput field is overwritten.
Partial Public Class frm444AUTO


    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs top to bottom once per call: check how many boxes are filled, choose each raw value,
    ''' convert it into working units, solve for the one missing term, then convert that term back
    ''' and display it. Every path that shows a message ends the method before any shared array is
    ''' touched.
    ''' </summary>
    Private Sub Auto_809()
        ' Raw text for each term, where index i pairs with txtValues(i+1), cnv(i+1) and slot i of
        ' every unit array; only slots 0 to 3 are read or written.
        Dim vv(4) As String
        ' Holds the solved term as a Double in working units before it is converted back; in a
        ' given run only the slot of the missing term is written.
        Dim stor(4) As Double

        ' Four numeric boxes leave nothing to solve. IsNumeric returns False for an empty box, so
        ' a blank box counts as not given here and in every later count.
        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) And IsNumeric(txtValues4.Text) Then
            MsgBox("You need only three inputs, please press clear and enter only three inputs", 64, "EngCalc- Contoso Labs")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast three inputs", 64, "EngCalc- Contoso Labs")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = True And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            ' This branch and the next three each catch the case where only the named box is
            ' numeric, one branch per box.
            MsgBox("You need atleast three inputs", 64, "EngCalc- Contoso Labs")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = True And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast three inputs", 64, "EngCalc- Contoso Labs")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = True And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast three inputs", 64, "EngCalc- Contoso Labs")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = True Then
            MsgBox("You need atleast three inputs", 64, "EngCalc- Contoso Labs")
            Exit Sub
        Else
            ' Exactly two numeric inputs are rejected here before any solving.
            Dim filled As Integer = 0
            ' The chain above has already turned away zero, one and four filled boxes, so this
            ' count can only be two or three here.
            If IsNumeric(txtValues1.Text) Then filled += 1
            If IsNumeric(txtValues2.Text) Then filled += 1
            If IsNumeric(txtValues3.Text) Then filled += 1
            If IsNumeric(txtValues4.Text) Then filled += 1
            If filled = 2 Then
                MsgBox("You need atleast three inputs", 64, "EngCalc- Contoso Labs")
                Exit Sub
            End If
            vv(0) = "" : vv(1) = "" : vv(2) = "" : vv(3) = ""

            ' These arrays live outside this method, so they are emptied here. A slot that stays
            ' empty later is what marks the unknown term, and a stale number from an earlier run
            ' would make the wrong solving branch fire.
            uval_converted(0) = "" : uval_converted(1) = "" : uval_converted(2) = "" : uval_converted(3) = ""
            output_converted(0) = "" : output_converted(1) = "" : output_converted(2) = "" : output_converted(3) = ""

            ' Len returns an Integer and Nothing compares as 0, so this test means strnum is
            ' empty; in that case all four raw values come straight from the boxes.
            If Len(strnum) = Nothing Then
                vv(0) = txtValues1.Text
                vv(1) = txtValues2.Text
                vv(2) = txtValues3.Text
                vv(3) = txtValues4.Text
            Else
                ' With strnum set, a non-empty cnv field replaces its box text, because a non-zero
                ' Len converts to True; an empty cnv field falls back to the box.
                If Len(cnv1) Then vv(0) = cnv1 Else vv(0) = txtValues1.Text
                If Len(cnv2) Then vv(1) = cnv2 Else vv(1) = txtValues2.Text
                If Len(cnv3) Then vv(2) = cnv3 Else vv(2) = txtValues3.Text
                If Len(cnv4) Then vv(3) = cnv4 Else vv(3) = txtValues4.Text
            End If

            ' Converts term 0 from its arrUnitNamemetnus unit to its arrUnitNameorig unit. A blank
            ' unit name on either side, or identical names, passes the text through unchanged,
            ' since VB string comparison treats Nothing as an empty string.
            If IsNumeric(vv(0)) Then
                If arrUnitNamemetnus(0) = Nothing Then
                    uval_converted(0) = vv(0)
                ElseIf arrUnitNameorig(0) = Nothing Then
                    uval_converted(0) = vv(0)
                ElseIf arrUnitNamemetnus(0) = arrUnitNameorig(0) Then
                    uval_converted(0) = vv(0)
                ElseIf arrUnitNamemetnus(0) = "°C" Or arrUnitNamemetnus(0) = "°F" Or arrUnitNamemetnus(0) = "°K" Or arrUnitNamemetnus(0) = "°R" Then
                    ' Temperature pairs go through doconvert_temp with the value narrowed to
                    ' Single. If only the source unit is a temperature, uval_converted(0) stays
                    ' empty and the term later counts as not given.
                    If arrUnitNameorig(0) = "°C" Or arrUnitNameorig(0) = "°F" Or arrUnitNameorig(0) = "°K" Or arrUnitNameorig(0) = "°R" Then
                        uval_converted(0) = doconvert_temp(CSng(vv(0)), arrUnitNamemetnus(0), arrUnitNameorig(0))
                    End If

                Else
                    ' Only text that parses as a number reaches CDbl here.
                    uval_converted(0) = DoConvert_mus_orig(CDbl(vv(0)), arrUnitNamemetnus(0), arrUnitNameorig(0), arrUnitIDmetnus(0), arrUnitIDorig(0))
                End If
            End If


            ' Term 1 follows the same rules as term 0, using slot 1 of each unit array; terms 2
            ' and 3 below repeat the pattern.
            If IsNumeric(vv(1)) Then
                If arrUnitNamemetnus(1) = Nothing Then
                    uval_converted(1) = vv(1)
                ElseIf arrUnitNameorig(1) = Nothing Then
                    uval_converted(1) = vv(1)
                ElseIf arrUnitNamemetnus(1) = arrUnitNameorig(1) Then
                    uval_converted(1) = vv(1)
                ElseIf arrUnitNamemetnus(1) = "°C" Or arrUnitNamemetnus(1) = "°F" Or arrUnitNamemetnus(1) = "°K" Or arrUnitNamemetnus(1) = "°R" Then
                    If arrUnitNameorig(1) = "°C" Or arrUnitNameorig(1) = "°F" Or arrUnitNameorig(1) = "°K" Or arrUnitNameorig(1) = "°R" Then
                        uval_converted(1) = doconvert_temp(CSng(vv(1)), arrUnitNamemetnus(1), arrUnitNameorig(1))
                    End If

                Else
                    uval_converted(1) = DoConvert_mus_orig(CDbl(vv(1)), arrUnitNamemetnus(1), arrUnitNameorig(1), arrUnitIDmetnus(1), arrUnitIDorig(1))
                End If
            End If

            If IsNumeric(vv(2)) Then
                If arrUnitNamemetnus(2) = Nothing Then
                    uval_converted(2) = vv(2)
                ElseIf arrUnitNameorig(2) = Nothing Then
                    uval_converted(2) = vv(2)
                ElseIf arrUnitNamemetnus(2) = arrUnitNameorig(2) Then
                    uval_converted(2) = vv(2)
                ElseIf arrUnitNamemetnus(2) = "°C" Or arrUnitNamemetnus(2) = "°F" Or arrUnitNamemetnus(2) = "°K" Or arrUnitNamemetnus(2) = "°R" Then
                    If arrUnitNameorig(2) = "°C" Or arrUnitNameorig(2) = "°F" Or arrUnitNameorig(2) = "°K" Or arrUnitNameorig(2) = "°R" Then
                        uval_converted(2) = doconvert_temp(CSng(vv(2)), arrUnitNamemetnus(2), arrUnitNameorig(2))
                    End If
                Else
                    uval_converted(2) = DoConvert_mus_orig(CDbl(vv(2)), arrUnitNamemetnus(2), arrUnitNameorig(2), arrUnitIDmetnus(2), arrUnitIDorig(2))
                End If
            End If

            If IsNumeric(vv(3)) Then
                If arrUnitNamemetnus(3) = Nothing Then
                    uval_converted(3) = vv(3)
                ElseIf arrUnitNameorig(3) = Nothing Then
                    uval_converted(3) = vv(3)
                ElseIf arrUnitNamemetnus(3) = arrUnitNameorig(3) Then
                    uval_converted(3) = vv(3)
                ElseIf arrUnitNamemetnus(3) = "°C" Or arrUnitNamemetnus(3) = "°F" Or arrUnitNamemetnus(3) = "°K" Or arrUnitNamemetnus(3) = "°R" Then
                    If arrUnitNameorig(3) = "°C" Or arrUnitNameorig(3) = "°F" Or arrUnitNameorig(3) = "°K" Or arrUnitNameorig(3) = "°R" Then
                        uval_converted(3) = doconvert_temp(CSng(vv(3)), arrUnitNamemetnus(3), arrUnitNameorig(3))
                    End If

                Else
                    uval_converted(3) = DoConvert_mus_orig(CDbl(vv(3)), arrUnitNamemetnus(3), arrUnitNameorig(3), arrUnitIDmetnus(3), arrUnitIDorig(3))
                End If
            End If

            ' The four branches pick the missing term by which three converted values are numeric,
            ' tested in the order term 3, 1, 2, then 0. All of them solve term 0 times term 3
            ' equals term 1 times term 2, in arrUnitNameorig units.
            If IsNumeric(uval_converted(0)) And IsNumeric(uval_converted(1)) And IsNumeric(uval_converted(2)) Then
                ' Term 3 is term 1 over term 0 times term 2. For example, 2, 6 and 5 give 6 / 2 *
                ' 5 = 15, and 2 * 15 = 6 * 5 = 30. A zero divisor gives an infinite or NaN Double
                ' rather than an exception.
                Iput4 = ((CDbl(uval_converted(1)) / CDbl(uval_converted(0))) * CDbl(uval_converted(2)))
                stor(3) = (Iput4)

                ' The back conversion mirrors the input step with source and target swapped. It
                ' turns the result from arrUnitNameorig(3) into arrUnitNamemetnus(3), the unit
                ' that belongs to the box.
                If arrUnitNameorig(3) = Nothing Then
                    output_converted(3) = stor(3)
                ElseIf arrUnitNamemetnus(3) = Nothing Then
                    output_converted(3) = stor(3)
                ElseIf arrUnitNameorig(3) = arrUnitNamemetnus(3) Then
                    output_converted(3) = stor(3)
                ElseIf arrUnitNameorig(3) = "°C" Or arrUnitNameorig(3) = "°F" Or arrUnitNameorig(3) = "°K" Or arrUnitNameorig(3) = "°R" Then
                    If arrUnitNamemetnus(3) = "°C" Or arrUnitNamemetnus(3) = "°F" Or arrUnitNamemetnus(3) = "°K" Or arrUnitNamemetnus(3) = "°R" Then
                        ' stor(3) goes through CStr and then CSng, so the value reaching
                        ' doconvert_temp carries only Single precision.
                        output_converted(3) = doconvert_temp(CSng(CStr(stor(3))), arrUnitNameorig(3), arrUnitNamemetnus(3))
                    End If
                Else
                    output_converted(3) = DoConvert_mus_orig(CDbl(CStr(stor(3))), arrUnitNameorig(3), arrUnitNamemetnus(3), arrUnitIDorig(3), arrUnitIDmetnus(3))
                End If
                ' Only the blank box is written, so the three given boxes keep the text the user
                ' typed.
                txtValues4.Text = Ans_Format_function(output_converted(3))
            ElseIf IsNumeric(uval_converted(0)) And IsNumeric(uval_converted(2)) And IsNumeric(uval_converted(3)) Then
                ' Term 1 is term 3 over term 2 times term 0; with 2, 5 and 15 for terms 0, 2 and 3
                ' this gives 15 / 5 * 2 = 6.
                Iput2 = ((CDbl(uval_converted(3)) / CDbl(uval_converted(2))) * CDbl(uval_converted(0)))
                stor(1) = (Iput2)

                If arrUnitNameorig(1) = Nothing Then
                    output_converted(1) = stor(1)
                ElseIf arrUnitNamemetnus(1) = Nothing Then
                    output_converted(1) = stor(1)
                ElseIf arrUnitNameorig(1) = arrUnitNamemetnus(1) Then
                    output_converted(1) = stor(1)
                ElseIf arrUnitNameorig(1) = "°C" Or arrUnitNameorig(1) = "°F" Or arrUnitNameorig(1) = "°K" Or arrUnitNameorig(1) = "°R" Then
                    If arrUnitNamemetnus(1) = "°C" Or arrUnitNamemetnus(1) = "°F" Or arrUnitNamemetnus(1) = "°K" Or arrUnitNamemetnus(1) = "°R" Then
                        output_converted(1) = doconvert_temp(CSng(CStr(stor(1))), arrUnitNameorig(1), arrUnitNamemetnus(1))
                    End If
                Else
                    output_converted(1) = DoConvert_mus_orig(CDbl(CStr(stor(1))), arrUnitNameorig(1), arrUnitNamemetnus(1), arrUnitIDorig(1), arrUnitIDmetnus(1))
                End If
                txtValues2.Text = Ans_Format_function(output_converted(1))
            ElseIf IsNumeric(uval_converted(0)) And IsNumeric(uval_converted(1)) And IsNumeric(uval_converted(3)) Then
                ' Term 2 is term 3 times term 0 over term 1; with 2, 6 and 15 for terms 0, 1 and 3
                ' this gives 15 * 2 / 6 = 5.
                Iput3 = ((CDbl(uval_converted(3)) * CDbl(uval_converted(0))) / CDbl(uval_converted(1)))
                stor(2) = (Iput3)

                If arrUnitNameorig(2) = Nothing Then
                    output_converted(2) = stor(2)
                ElseIf arrUnitNamemetnus(2) = Nothing Then
                    output_converted(2) = stor(2)
                ElseIf arrUnitNameorig(2) = arrUnitNamemetnus(2) Then
                    output_converted(2) = stor(2)
                ElseIf arrUnitNameorig(2) = "°C" Or arrUnitNameorig(2) = "°F" Or arrUnitNameorig(2) = "°K" Or arrUnitNameorig(2) = "°R" Then
                    If arrUnitNamemetnus(2) = "°C" Or arrUnitNamemetnus(2) = "°F" Or arrUnitNamemetnus(2) = "°K" Or arrUnitNamemetnus(2) = "°R" Then
                        output_converted(2) = doconvert_temp(CSng(CStr(stor(2))), arrUnitNameorig(2), arrUnitNamemetnus(2))
                    End If
                Else
                    output_converted(2) = DoConvert_mus_orig(CDbl(CStr(stor(2))), arrUnitNameorig(2), arrUnitNamemetnus(2), arrUnitIDorig(2), arrUnitIDmetnus(2))
                End If
                txtValues3.Text = Ans_Format_function(output_converted(2))
            ElseIf IsNumeric(uval_converted(1)) And IsNumeric(uval_converted(2)) And IsNumeric(uval_converted(3)) Then
                ' Term 0 is term 1 times the ratio of term 2 to term 3; with 6, 5 and 15 this
                ' gives 6 * (5 / 15) = 2, up to Double rounding.
                Iput1 = ((CDbl(uval_converted(1)) * (CDbl(uval_converted(2)) / CDbl(uval_converted(3)))))
                stor(0) = (Iput1)

                If arrUnitNameorig(0) = Nothing Then
                    output_converted(0) = stor(0)
                ElseIf arrUnitNamemetnus(0) = Nothing Then
                    output_converted(0) = stor(0)
                ElseIf arrUnitNameorig(0) = arrUnitNamemetnus(0) Then
                    output_converted(0) = stor(0)
                ElseIf arrUnitNameorig(0) = "°C" Or arrUnitNameorig(0) = "°F" Or arrUnitNameorig(0) = "°K" Or arrUnitNameorig(0) = "°R" Then
                    If arrUnitNamemetnus(0) = "°C" Or arrUnitNamemetnus(0) = "°F" Or arrUnitNamemetnus(0) = "°K" Or arrUnitNamemetnus(0) = "°R" Then
                        output_converted(0) = doconvert_temp(CSng(CStr(stor(0))), arrUnitNameorig(0), arrUnitNamemetnus(0))
                    End If
                Else
                    output_converted(0) = DoConvert_mus_orig(CDbl(CStr(stor(0))), arrUnitNameorig(0), arrUnitNamemetnus(0), arrUnitIDorig(0), arrUnitIDmetnus(0))
                End If
                txtValues1.Text = Ans_Format_function(output_converted(0))


            Else
                ' Reached when no three converted values are numeric, for instance when a
                ' temperature unit paired with a non-temperature unit left a slot empty. The
                ' method then ends with no message, and no box changes.
                Exit Sub
            End If

        End If

    End Sub

End Class

' Solves for the one missing entry of a four-entry relation on this form. It reads the four text
' boxes, or the strings cnv1 to cnv4 when registry.strnum is non-empty, and converts each numeric
' entry from its arrUnitNamemetnus unit to its arrUnitNameorig unit. It then computes the missing
' entry with a formula picked by GlVal, converts the answer back, and writes it into the empty
' box. The class-level arrays uval_converted and output_converted are cleared on every call and
' carry the converted inputs and the converted answer between the steps. Temperature pairs go
' through doconvert_temp and all other unit pairs through DoConvert_mus_orig.
Imports System.Math

Partial Public Class frm444ELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects exactly one of the four boxes to be blank or non-numeric. The three usable entries
    ''' are converted to the arrUnitNameorig units, and the formula runs in those units. The answer
    ''' is then converted back to the arrUnitNamemetnus unit of the box it fills.
    ''' </summary>
    Private Sub Vdivide_LED_Highpass()
        Dim j() As Double

        Dim ua As Double
        ' Only slots 0 to 3 are used, one per box. Each branch below stores its computed Double
        ' here before converting it for display.
        ReDim j(4)
        Dim output(4) As String


        ' Four numeric boxes leave nothing to solve, so the call stops before any shared array is
        ' touched.
        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) And IsNumeric(txtValues4.Text) Then
            MsgBox("You need only three inputs, please press clear and enter only three inputs", 64, "EngCalc- CYVELOR Tech") : Exit Sub

        Else
            ' The zero-input case and the four single-input cases below are rejected here. Two
            ' numeric inputs pass these checks and are caught only by the final Else.
            If (IsNumeric(txtValues1.Text) = False) And (IsNumeric(txtValues2.Text) = False) And (IsNumeric(txtValues3.Text) = False) And (IsNumeric(txtValues4.Text) = False) Then
                MsgBox("You need atleast three inputs", 64, "EngCalc- CYVELOR Tech") : Exit Sub

            Else
                If (IsNumeric(txtValues1.Text) = True) And (IsNumeric(txtValues2.Text) = False) And (IsNumeric(txtValues3.Text) = False) And (IsNumeric(txtValues4.Text) = False) Then
                    MsgBox("You need atleast three inputs", 64, "EngCalc- CYVELOR Tech") : Exit Sub
                ElseIf (IsNumeric(txtValues1.Text) = False) And (IsNumeric(txtValues2.Text) = True) And (IsNumeric(txtValues3.Text) = False) And (IsNumeric(txtValues4.Text) = False) Then
                    MsgBox("You need atleast three inputs", 64, "EngCalc- CYVELOR Tech") : Exit Sub
                ElseIf (IsNumeric(txtValues1.Text) = False) And (IsNumeric(txtValues2.Text) = False) And (IsNumeric(txtValues3.Text) = True) And (IsNumeric(txtValues4.Text) = False) Then
                    MsgBox("You need atleast three inputs", 64, "EngCalc- CYVELOR Tech") : Exit Sub
                ElseIf (IsNumeric(txtValues1.Text) = False) And (IsNumeric(txtValues2.Text) = False) And (IsNumeric(txtValues3.Text) = False) And (IsNumeric(txtValues4.Text) = True) Then
                    MsgBox("You need atleast three inputs", 64, "EngCalc- CYVELOR Tech") : Exit Sub
                Else
                    ' Clears last call's strings, so an entry that fails conversion stays empty
                    ' and counts as missing in the branch tests.
                    output(0) = "" : output(1) = "" : output(2) = "" : output(3) = ""
                    uval_converted(0) = "" : uval_converted(1) = "" : uval_converted(2) = "" : uval_converted(3) = ""
                    output_converted(0) = "" : output_converted(1) = "" : output_converted(2) = "" : output_converted(3) = ""

                    ' With registry.strnum empty the raw box text is used. Otherwise a non-empty
                    ' cnvN replaces its box, and Len returning non-zero counts as True.
                    If Len(registry.strnum) = 0 Then
                        output(0) = txtValues1.Text
                        output(1) = txtValues2.Text
                        output(2) = txtValues3.Text
                        output(3) = txtValues4.Text
                    Else
                        ' Each box falls back to its own text when its cnv string is empty, so
                        ' substitutions can be mixed with typed values.
                        If Len(cnv1) Then
                            output(0) = cnv1
                        Else
                            output(0) = txtValues1.Text
                        End If
                        If Len(cnv2) Then
                            output(1) = cnv2
                        Else
                            output(1) = txtValues2.Text
                        End If
                        If Len(cnv3) Then
                            output(2) = cnv3
                        Else
                            output(2) = txtValues3.Text
                        End If
                        If Len(cnv4) Then
                            output(3) = cnv4
                        Else
                            output(3) = txtValues4.Text
                        End If
                    End If
                    '''LEAVE THE UNITS AS THEY ARE
                    If IsNumeric(output(0)) Then
                        ' No conversion happens when either unit name is missing or both are the
                        ' same, and the text is copied as typed. Non-numeric text is skipped
                        ' entirely, leaving the slot empty.
                        If arrUnitNamemetnus(0) = vbNullString Then
                            uval_converted(0) = output(0)
                        ElseIf arrUnitNameorig(0) = vbNullString Then
                            uval_converted(0) = output(0)
                        ElseIf arrUnitNamemetnus(0) = arrUnitNameorig(0) Then
                            uval_converted(0) = output(0)
                        Else
                            ' Temperatures need doconvert_temp rather than DoConvert_mus_orig. If
                            ' only one side of the pair is a temperature unit, nothing is assigned
                            ' here and the entry then counts as missing.
                            If arrUnitNamemetnus(0) = "°C" Or arrUnitNamemetnus(0) = "°F" Or arrUnitNamemetnus(0) = "°K" Or arrUnitNamemetnus(0) = "°R" Then
                                If arrUnitNameorig(0) = "°C" Or arrUnitNameorig(0) = "°F" Or arrUnitNameorig(0) = "°K" Or arrUnitNameorig(0) = "°R" Then
                                    uval_converted(0) = doconvert_temp(output(0), arrUnitNamemetnus(0), arrUnitNameorig(0))
                                End If
                            Else
                                ' Non-temperature pairs also pass both unit IDs, in from-then-to
                                ' order matching the names.
                                uval_converted(0) = DoConvert_mus_orig(output(0), arrUnitNamemetnus(0), arrUnitNameorig(0), arrUnitIDmetnus(0), arrUnitIDorig(0))
                            End If
                        End If
                    End If

                    ' Entries 1, 2 and 3 repeat the entry 0 conversion rules, each with its own
                    ' unit slots.
                    If IsNumeric(output(1)) Then
                        If arrUnitNamemetnus(1) = vbNullString Then
                            uval_converted(1) = output(1)
                        ElseIf arrUnitNameorig(1) = vbNullString Then
                            uval_converted(1) = output(1)
                        ElseIf arrUnitNamemetnus(1) = arrUnitNameorig(1) Then
                            uval_converted(1) = output(1)
                        Else
                            If arrUnitNamemetnus(1) = "°C" Or arrUnitNamemetnus(1) = "°F" Or arrUnitNamemetnus(1) = "°K" Or arrUnitNamemetnus(1) = "°R" Then
                                If arrUnitNameorig(1) = "°C" Or arrUnitNameorig(1) = "°F" Or arrUnitNameorig(1) = "°K" Or arrUnitNameorig(1) = "°R" Then
                                    uval_converted(1) = doconvert_temp(output(1), arrUnitNamemetnus(1), arrUnitNameorig(1))
                                End If
                            Else
                                uval_converted(1) = DoConvert_mus_orig(output(1), arrUnitNamemetnus(1), arrUnitNameorig(1), arrUnitIDmetnus(1), arrUnitIDorig(1))
                            End If
                        End If
                    End If

                    If IsNumeric(output(2)) Then
                        If arrUnitNamemetnus(2) = vbNullString Then
                            uval_converted(2) = output(2)
                        ElseIf arrUnitNameorig(2) = vbNullString Then
                            uval_converted(2) = output(2)
                        ElseIf arrUnitNamemetnus(2) = arrUnitNameorig(2) Then
                            uval_converted(2) = output(2)
                        Else
                            If arrUnitNamemetnus(2) = "°C" Or arrUnitNamemetnus(2) = "°F" Or arrUnitNamemetnus(2) = "°K" Or arrUnitNamemetnus(2) = "°R" Then
                                If arrUnitNameorig(2) = "°C" Or arrUnitNameorig(2) = "°F" Or arrUnitNameorig(2) = "°K" Or arrUnitNameorig(2) = "°R" Then
                                    uval_converted(2) = doconvert_temp(output(2), arrUnitNamemetnus(2), arrUnitNameorig(2))
                                End If
                            Else
                                uval_converted(2) = DoConvert_mus_orig(output(2), arrUnitNamemetnus(2), arrUnitNameorig(2), arrUnitIDmetnus(2), arrUnitIDorig(2))
                            End If
                        End If
                    End If

                    If IsNumeric(output(3)) Then
                        If arrUnitNamemetnus(3) = vbNullString Then
                            uval_converted(3) = output(3)
                        ElseIf arrUnitNameorig(3) = vbNullString Then
                            uval_converted(3) = output(3)
                        ElseIf arrUnitNamemetnus(3) = arrUnitNameorig(3) Then
                            uval_converted(3) = output(3)
                        Else
                            If arrUnitNamemetnus(3) = "°C" Or arrUnitNamemetnus(3) = "°F" Or arrUnitNamemetnus(3) = "°K" Or arrUnitNamemetnus(3) = "°R" Then
                                If arrUnitNameorig(3) = "°C" Or arrUnitNameorig(3) = "°F" Or arrUnitNameorig(3) = "°K" Or arrUnitNameorig(3) = "°R" Then
                                    uval_converted(3) = doconvert_temp(output(3), arrUnitNamemetnus(3), arrUnitNameorig(3))
                                End If
                            Else
                                uval_converted(3) = DoConvert_mus_orig(output(3), arrUnitNamemetnus(3), arrUnitNameorig(3), arrUnitIDmetnus(3), arrUnitIDorig(3))
                            End If
                        End If
                    End If
                    ' Branch order decides which entry is solved: the first entry whose other
                    ' three converted entries are all numeric. If fewer than three are numeric, as
                    ' with two inputs, no branch runs and the message asks for three inputs.
                    If IsNumeric(uval_converted(0)) = True And IsNumeric(uval_converted(1)) = True And IsNumeric(uval_converted(2)) = True Then
                        ' For 434, entry 3 = e0·e2/(e1+e2), for example 12·2/(6+2) = 3. The sum
                        ' uses CDbl because String + String would concatenate, giving "62" instead
                        ' of 8. Multiplication and division of the numeric strings convert to
                        ' Double on their own.
                        If GlVal = 434 Then Iput4 = uval_converted(0) * uval_converted(2) / (CDbl(uval_converted(1)) + CDbl(uval_converted(2)))
                        ' For 437, entry 3 = (e0−e1)/e2, for example (5−2)/150 = 0.02. A zero e2
                        ' gives an infinite or NaN Double rather than an exception.
                        If GlVal = 437 Then Iput4 = (uval_converted(0) - uval_converted(1)) / (uval_converted(2))
                        ' For 454, entry 3 = 10^(e1/20)/(2π·e2·e0·√(1−10^(e1/10))). The root is
                        ' real only for e1 below 0: at 0 the divisor is zero, and above 0 Sqrt
                        ' returns NaN. With e1 ≈ −3.01 the power terms cancel to 1, so e0 = e2 =
                        ' 1000 gives 1/(2π·10⁶) ≈ 1.59e-7.
                        If GlVal = 454 Then Iput4 = 10 ^ (uval_converted(1) / 20) / (2 * PI * uval_converted(2) * uval_converted(0) * Sqrt(1 - 10 ^ (uval_converted(1) / 10)))
                        ' If GlVal matches none of the three codes, Iput4 keeps whatever value it
                        ' already held.
                        j(3) = Iput4
                        ' The answer goes the reverse way, from arrUnitNameorig to
                        ' arrUnitNamemetnus, so it appears in the unit shown for box 4. The same
                        ' skip rules apply when a name is missing or both names match.
                        If arrUnitNameorig(3) = vbNullString Then
                            output_converted(3) = j(3)
                        ElseIf arrUnitNamemetnus(3) = vbNullString Then
                            output_converted(3) = j(3)
                        ElseIf arrUnitNameorig(3) = arrUnitNamemetnus(3) Then
                            output_converted(3) = j(3)
                        Else
                            ' A temperature answer is converted only when both names are
                            ' temperature units. Otherwise output_converted(3) stays empty.
                            If arrUnitNameorig(3) = "°C" Or arrUnitNameorig(3) = "°F" Or arrUnitNameorig(3) = "°K" Or arrUnitNameorig(3) = "°R" Then
                                If arrUnitNamemetnus(3) = "°C" Or arrUnitNamemetnus(3) = "°F" Or arrUnitNamemetnus(3) = "°K" Or arrUnitNamemetnus(3) = "°R" Then
                                    output_converted(3) = doconvert_temp(CStr(j(3)), arrUnitNameorig(3), arrUnitNamemetnus(3))
                                End If
                            Else
                                output_converted(3) = DoConvert_mus_orig(CStr(j(3)), arrUnitNameorig(3), arrUnitNamemetnus(3), arrUnitIDorig(3), arrUnitIDmetnus(3))
                            End If
                        End If
                        ' Writing the formatted answer into the previously empty box fills all
                        ' four boxes. Running the method again then hits the four-input message.
                        txtValues4.Text = Ans_Format_function(output_converted(3))
                    ElseIf IsNumeric(uval_converted(0)) = True And IsNumeric(uval_converted(2)) = True And IsNumeric(uval_converted(3)) = True Then
                        ' For 434, entry 1 = e0·e2/e3 − e2, for example 12·2/3 − 2 = 6. For 437,
                        ' entry 1 = e0 − e2·e3, for example 5 − 150·0.02 = 2.
                        If GlVal = 434 Then Iput2 = uval_converted(0) * uval_converted(2) / uval_converted(3) - uval_converted(2)
                        If GlVal = 437 Then Iput2 = uval_converted(0) - uval_converted(2) * uval_converted(3)
                        If GlVal = 454 Then
                            ' Z2 adds e2² to the square of 1/(2π·e0·e3), and Z1 is its root. For
                            ' 454 the ratio e2/Z1 is at most 1, so the result is 0 or negative.
                            Dim Z2, Z1 As Double
                            Z2 = uval_converted(2) ^ 2 + (1 / (2 * PI * uval_converted(0) * uval_converted(3))) ^ 2
                            Z1 = Math.Sqrt(Z2)
                            ' Log is the natural logarithm from System.Math. With e0 = 1000, e3 =
                            ' 1.59e-7 and e2 = 1000, the second term is about 1000, so the ratio
                            ' is 0.7071, Log gives −0.3466, and 20·(−0.3466/2.302) ≈ −3.01. That
                            ' matches the example used for the inverse formulas.
                            Iput2 = 20 * (Log(uval_converted(2) / Z1) / 2.302)
                        End If
                        j(1) = Iput2
                        If arrUnitNameorig(1) = vbNullString Then
                            output_converted(1) = j(1)
                        ElseIf arrUnitNamemetnus(1) = vbNullString Then
                            output_converted(1) = j(1)
                        ElseIf arrUnitNameorig(1) = arrUnitNamemetnus(1) Then
                            output_converted(1) = j(1)
                        Else
                            If arrUnitNameorig(1) = "°C" Or arrUnitNameorig(1) = "°F" Or arrUnitNameorig(1) = "°K" Or arrUnitNameorig(1) = "°R" Then
                                If arrUnitNamemetnus(1) = "°C" Or arrUnitNamemetnus(1) = "°F" Or arrUnitNamemetnus(1) = "°K" Or arrUnitNamemetnus(1) = "°R" Then
                                    output_converted(1) = doconvert_temp(CStr(j(1)), arrUnitNameorig(1), arrUnitNamemetnus(1))
                                End If
                            Else
                                output_converted(1) = DoConvert_mus_orig(CStr(j(1)), arrUnitNameorig(1), arrUnitNamemetnus(1), arrUnitIDorig(1), arrUnitIDmetnus(1))
                            End If
                        End If
                        ' Entry 1 is converted back through the same rules as entry 3, using its
                        ' own unit slots.
                        txtValues2.Text = Ans_Format_function(output_converted(1))
                    ElseIf IsNumeric(uval_converted(0)) = True And IsNumeric(uval_converted(1)) = True And IsNumeric(uval_converted(3)) = True Then
                        ' For 434, entry 2 = e3·e1/(e0−e3), for example 3·6/(12−3) = 2. The result
                        ' is infinite when e0 equals e3. For 437, entry 2 = (e0−e1)/e3.
                        If GlVal = 434 Then Iput3 = CDbl(uval_converted(3)) * CDbl(uval_converted(1)) / (uval_converted(0) - uval_converted(3))
                        If GlVal = 437 Then Iput3 = (uval_converted(0) - uval_converted(1)) / (uval_converted(3))
                        ' The 454 formula is the same expression as for entries 3 and 0 because e0
                        ' and e3 appear only as a product. The same rule on the sign of e1
                        ' applies.
                        If GlVal = 454 Then Iput3 = 10 ^ (uval_converted(1) / 20) / (2 * PI * uval_converted(0) * uval_converted(3) * Sqrt(1 - 10 ^ (uval_converted(1) / 10)))
                        j(2) = Iput3
                        If arrUnitNameorig(2) = vbNullString Then
                            output_converted(2) = j(2)
                        ElseIf arrUnitNamemetnus(2) = vbNullString Then
                            output_converted(2) = j(2)
                        ElseIf arrUnitNameorig(2) = arrUnitNamemetnus(2) Then
                            output_converted(2) = j(2)
                        Else
                            If arrUnitNameorig(2) = "°C" Or arrUnitNameorig(2) = "°F" Or arrUnitNameorig(2) = "°K" Or arrUnitNameorig(2) = "°R" Then
                                If arrUnitNamemetnus(2) = "°C" Or arrUnitNamemetnus(2) = "°F" Or arrUnitNamemetnus(2) = "°K" Or arrUnitNamemetnus(2) = "°R" Then
                                    output_converted(2) = doconvert_temp(CStr(j(2)), arrUnitNameorig(2), arrUnitNamemetnus(2))
                                End If
                            Else
                                output_converted(2) = DoConvert_mus_orig(CStr(j(2)), arrUnitNameorig(2), arrUnitNamemetnus(2), arrUnitIDorig(2), arrUnitIDmetnus(2))
                            End If
                        End If
                        ' The answer is written to box 3 only after converting it back to that
                        ' box's displayed unit.
                        txtValues3.Text = Ans_Format_function(output_converted(2))

                    ElseIf IsNumeric(uval_converted(1)) = True And IsNumeric(uval_converted(2)) = True And IsNumeric(uval_converted(3)) = True Then
                        ' For 434, entry 0 = e3·(e1+e2)/e2, for example 3·(6+2)/2 = 12. CDbl again
                        ' stops the sum from becoming text concatenation. For 437, entry 0 = e2·e3
                        ' + e1, for example 150·0.02 + 2 = 5.
                        If GlVal = 434 Then Iput1 = uval_converted(3) * (CDbl(uval_converted(1)) + CDbl(uval_converted(2))) / (uval_converted(2))
                        If GlVal = 437 Then Iput1 = uval_converted(2) * uval_converted(3) + uval_converted(1)
                        ' For 454, entry 0 takes the symmetric form with e2·e3 in the divisor, so
                        ' the e1 example gives the same 1/(2π·e2·e3) value.
                        If GlVal = 454 Then Iput1 = 10 ^ (uval_converted(1) / 20) / (2 * PI * uval_converted(2) * uval_converted(3) * Sqrt(1 - 10 ^ (uval_converted(1) / 10)))
                        j(0) = Iput1
                        If arrUnitNameorig(0) = vbNullString Then
                            output_converted(0) = j(0)
                        ElseIf arrUnitNamemetnus(0) = vbNullString Then
                            output_converted(0) = j(0)
                        ElseIf arrUnitNameorig(0) = arrUnitNamemetnus(0) Then
                            output_converted(0) = j(0)
                        Else
                            If arrUnitNameorig(0) = "°C" Or arrUnitNameorig(0) = "°F" Or arrUnitNameorig(0) = "°K" Or arrUnitNameorig(0) = "°R" Then
                                If arrUnitNamemetnus(0) = "°C" Or arrUnitNamemetnus(0) = "°F" Or arrUnitNamemetnus(0) = "°K" Or arrUnitNamemetnus(0) = "°R" Then
                                    output_converted(0) = doconvert_temp(CStr(j(0)), arrUnitNameorig(0), arrUnitNamemetnus(0))
                                End If
                            Else
                                output_converted(0) = DoConvert_mus_orig(CStr(j(0)), arrUnitNameorig(0), arrUnitNamemetnus(0), arrUnitIDorig(0), arrUnitIDmetnus(0))
                            End If
                        End If
                        ' This branch runs only when entry 0 is the only missing value, since
                        ' every earlier branch needs entry 0.
                        txtValues1.Text = Ans_Format_function(output_converted(0))

                    Else
                        ' Reached when the clears and conversions leave fewer than three numeric
                        ' entries, including inputs whose unit conversion left the slot empty.
                        MsgBox("You need atleast three inputs", 64, "EngCalc- CYVELOR Tech")
                    End If

                End If
            End If
        End If
    End Sub

End Class

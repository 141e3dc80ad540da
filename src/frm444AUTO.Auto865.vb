Partial Public Class frm444AUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the four text boxes, requires exactly two numeric ones, and solves the other two from
    ''' the rules v3 = v0 * v1 and v2 = v0 / v1, where vN is box N+1. Inputs are converted into the
    ''' arrUnitNameorig units, solved, converted back into the arrUnitNamemetnus units, and written
    ''' through Ans_Format_function. It reads and writes uval_converted, output_converted, Iput1 to
    ''' Iput4, cnv1 to cnv4 and registry.strnum, none of which are declared here, so their values
    ''' remain after it returns.
    ''' </summary>
    Private Sub Auto_865()

        ' Dim b(4) gives indexes 0 to 4. Each branch below writes just the two indexes it solves
        ' and reads only those, so index 4 and the other two slots stay 0 and are never read.
        Dim b(4) As Double
        ' temp(N) holds the raw text for box N+1 before unit conversion. It is local, so it starts
        ' fresh on every call, unlike uval_converted and output_converted.
        Dim temp(4) As String


        ' These ten branches reject four, none, exactly one or exactly three numeric boxes. Of the
        ' sixteen combinations, only the six with exactly two numeric boxes reach the Else. The
        ' count is taken from the text boxes, before any cnvN value takes their place.
        If IsNumeric(txtValues1.Text) = True And IsNumeric(txtValues2.Text) = True And _
         IsNumeric(txtValues3.Text) = True And IsNumeric(txtValues4.Text) = True Then
            ' Four numeric boxes leave nothing to solve. Like every rejecting branch, this stops
            ' before the shared arrays are cleared, so uval_converted and output_converted keep
            ' whatever an earlier run left in them.
            MsgBox("You need only two inputs, please press clear and enter only two inputs", MsgBoxStyle.Information, "EngCalc - Sample Labs")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And _
IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            ' IsNumeric returns False for an empty box and for text such as "abc", so both count
            ' as missing in every test of this chain.
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc - Sample Labs")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = True And IsNumeric(txtValues2.Text) = False And _
IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            ' The next four branches each have exactly one numeric box, at positions 1, 2, 3 and 4
            ' in turn. They all show the same message and stop.
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc - Sample Labs")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = True And _
IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc - Sample Labs")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And _
IsNumeric(txtValues3.Text) = True And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc - Sample Labs")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And _
IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = True Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc - Sample Labs")
            Exit Sub

            '*****************************************************************************
        ElseIf IsNumeric(txtValues1.Text) = True And IsNumeric(txtValues2.Text) = True And _
IsNumeric(txtValues3.Text) = True And IsNumeric(txtValues4.Text) = False Then
            ' These four branches cover the exactly-three cases, leaving out box 4, box 1, box 2
            ' and box 3 in turn.
            MsgBox("You cannot have more than two inputs", MsgBoxStyle.Information, "EngCalc - Sample Labs")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = True And _
IsNumeric(txtValues3.Text) = True And IsNumeric(txtValues4.Text) = True Then
            MsgBox("You cannot have more than two inputs", MsgBoxStyle.Information, "EngCalc - Sample Labs")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = True And IsNumeric(txtValues2.Text) = False And _
IsNumeric(txtValues3.Text) = True And IsNumeric(txtValues4.Text) = True Then
            MsgBox("You cannot have more than two inputs", MsgBoxStyle.Information, "EngCalc - Sample Labs")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = True And IsNumeric(txtValues2.Text) = True And _
IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = True Then
            MsgBox("You cannot have more than two inputs", MsgBoxStyle.Information, "EngCalc - Sample Labs")
            Exit Sub
        Else

            ' Both paths below write all four slots, so these resets are overwritten on every run
            ' through this branch.
            temp(0) = ""
            temp(1) = ""
            temp(2) = ""
            temp(3) = ""

            ' uval_converted and output_converted are not local to this method, so they are
            ' cleared first. Without this, a value left over from an earlier run could be read as
            ' an input when the pair is chosen.
            uval_converted(0) = ""
            uval_converted(1) = ""
            uval_converted(2) = ""
            uval_converted(3) = ""

            ' Clearing output_converted matters for the case below where a temperature name meets
            ' a non-temperature name. No converter runs there, so the empty text, not a stale
            ' earlier result, is what reaches the box.
            output_converted(0) = ""
            output_converted(1) = ""
            output_converted(2) = ""
            output_converted(3) = ""

            ' When registry.strnum is empty, only the text boxes are read. Otherwise a non-empty
            ' cnvN is used in place of the matching text box.
            If Len(registry.strnum) = 0 Then
                ' Text is copied as typed. The checks above read these same texts, so on this path
                ' exactly two of them are numeric.
                temp(0) = txtValues1.Text
                temp(1) = txtValues2.Text
                temp(2) = txtValues3.Text
                temp(3) = txtValues4.Text
            Else

                ' Each slot is chosen on its own, so one run can mix cnvN values with box text.
                ' For example, a cnv1 of "5" and an empty cnv2 give temp(0) = "5" and temp(1) =
                ' txtValues2.Text.
                If Len(cnv1) <> 0 Then
                    temp(0) = cnv1
                Else
                    ' An empty cnv1 falls back to the box, so only the slots whose cnvN is
                    ' non-empty are replaced.
                    temp(0) = txtValues1.Text
                End If
                If Len(cnv2) <> 0 Then
                    temp(1) = cnv2
                Else
                    temp(1) = txtValues2.Text
                End If
                If Len(cnv3) <> 0 Then
                    temp(2) = cnv3
                Else
                    temp(2) = txtValues3.Text
                End If
                If Len(cnv4) <> 0 Then
                    temp(3) = cnv4
                Else
                    temp(3) = txtValues4.Text
                End If
            End If



            '........................................................................................................

            If temp(0) <> "" Then


                ' An input passes through unchanged when either unit name is missing or both names
                ' are the same. Otherwise it is converted from the arrUnitNamemetnus unit to the
                ' arrUnitNameorig unit before the formulas use it.
                If arrUnitNamemetnus(0) = Nothing Then
                    uval_converted(0) = temp(0)
                ElseIf arrUnitNameorig(0) = Nothing Then
                    uval_converted(0) = temp(0)

                ElseIf arrUnitNamemetnus(0) = arrUnitNameorig(0) Then
                    ' Equal names pass the text through untouched. Non-numeric text therefore
                    ' reaches uval_converted as is, and the IsNumeric tests below treat it as
                    ' missing.
                    uval_converted(0) = temp(0)
                Else

                    ' Temperatures go through doconvert_temp, which takes unit names but no IDs.
                    ' If the arrUnitNamemetnus name is a temperature and the arrUnitNameorig name
                    ' is not, neither converter runs. uval_converted then stays empty, and this
                    ' value counts as missing when the pair is chosen below.
                    If arrUnitNamemetnus(0) = "°C" Or arrUnitNamemetnus(0) = "°F" Or arrUnitNamemetnus(0) = "°K" Or arrUnitNamemetnus(0) = "°R" Then
                        ' Both names must be temperatures. doconvert_temp gets the text, then the
                        ' source name and the target name, in that order.
                        If arrUnitNameorig(0) = "°C" Or arrUnitNameorig(0) = "°F" Or arrUnitNameorig(0) = "°K" Or arrUnitNameorig(0) = "°R" Then

                            uval_converted(0) = doconvert_temp(temp(0), arrUnitNamemetnus(0), arrUnitNameorig(0))
                        End If
                    Else
                        ' DoConvert_mus_orig gets the text, the two names and the two IDs, each
                        ' pair in arrUnitNamemetnus then arrUnitNameorig order. The output side
                        ' below passes both pairs in the reverse order.
                        uval_converted(0) = DoConvert_mus_orig(temp(0), arrUnitNamemetnus(0), arrUnitNameorig(0), arrUnitIDmetnus(0), arrUnitIDorig(0))

                    End If
                End If

            End If

            '............................................................................
            If temp(1) <> "" Then


                ' Indices 1 to 3 repeat the index 0 steps, each with its own unit arrays.
                If arrUnitNamemetnus(1) = Nothing Then
                    uval_converted(1) = temp(1)
                ElseIf arrUnitNameorig(1) = Nothing Then
                    uval_converted(1) = temp(1)

                ElseIf arrUnitNamemetnus(1) = arrUnitNameorig(1) Then
                    uval_converted(1) = temp(1)
                Else

                    If arrUnitNamemetnus(1) = "°C" Or arrUnitNamemetnus(1) = "°F" Or arrUnitNamemetnus(1) = "°K" Or arrUnitNamemetnus(1) = "°R" Then
                        If arrUnitNameorig(1) = "°C" Or arrUnitNameorig(1) = "°F" Or arrUnitNameorig(1) = "°K" Or arrUnitNameorig(1) = "°R" Then

                            ' A temperature name on only one side leaves uval_converted(1) empty,
                            ' which takes box 2 out of every pair that needs it.
                            uval_converted(1) = doconvert_temp(temp(1), arrUnitNamemetnus(1), arrUnitNameorig(1))
                        End If
                    Else

                        uval_converted(1) = DoConvert_mus_orig(temp(1), arrUnitNamemetnus(1), arrUnitNameorig(1), arrUnitIDmetnus(1), arrUnitIDorig(1))
                    End If

                End If

            End If

            '.................................................................................................
            If temp(2) <> "" Then

                ' An empty temp(2) skips all conversion. uval_converted(2) then keeps the empty
                ' text set above, so box 3 cannot be part of the chosen pair.
                If arrUnitNamemetnus(2) = Nothing Then
                    uval_converted(2) = temp(2)
                ElseIf arrUnitNameorig(2) = Nothing Then
                    uval_converted(2) = temp(2)

                ElseIf arrUnitNamemetnus(2) = arrUnitNameorig(2) Then
                    uval_converted(2) = temp(2)
                Else

                    If arrUnitNamemetnus(2) = "°C" Or arrUnitNamemetnus(2) = "°F" Or arrUnitNamemetnus(2) = "°K" Or arrUnitNamemetnus(2) = "°R" Then
                        If arrUnitNameorig(2) = "°C" Or arrUnitNameorig(2) = "°F" Or arrUnitNameorig(2) = "°K" Or arrUnitNameorig(2) = "°R" Then

                            uval_converted(2) = doconvert_temp(temp(2), arrUnitNamemetnus(2), arrUnitNameorig(2))
                        End If
                    Else

                        uval_converted(2) = DoConvert_mus_orig(temp(2), arrUnitNamemetnus(2), arrUnitNameorig(2), arrUnitIDmetnus(2), arrUnitIDorig(2))
                    End If

                End If


            End If

            '.................................................................................................
            If temp(3) <> "" Then

                If arrUnitNamemetnus(3) = Nothing Then
                    uval_converted(3) = temp(3)
                ElseIf arrUnitNameorig(3) = Nothing Then
                    uval_converted(3) = temp(3)

                ElseIf arrUnitNamemetnus(3) = arrUnitNameorig(3) Then
                    uval_converted(3) = temp(3)
                Else

                    If arrUnitNamemetnus(3) = "°C" Or arrUnitNamemetnus(3) = "°F" Or arrUnitNamemetnus(3) = "°K" Or arrUnitNamemetnus(3) = "°R" Then
                        If arrUnitNameorig(3) = "°C" Or arrUnitNameorig(3) = "°F" Or arrUnitNameorig(3) = "°K" Or arrUnitNameorig(3) = "°R" Then

                            ' The converter results are stored as returned. Only the IsNumeric
                            ' tests below decide whether a result counts as an input.
                            uval_converted(3) = doconvert_temp(temp(3), arrUnitNamemetnus(3), arrUnitNameorig(3))
                        End If
                    Else
                        uval_converted(3) = DoConvert_mus_orig(temp(3), arrUnitNamemetnus(3), arrUnitNameorig(3), arrUnitIDmetnus(3), arrUnitIDorig(3))

                    End If
                End If

            End If
            '................................................................................................
            '****************************************************************************************
            If IsNumeric(uval_converted(0)) = True And IsNumeric(uval_converted(1)) = True Then

                ' The pair is chosen by the first branch that matches, in the order 0-1, 0-2, 0-3,
                ' 1-2, 1-3, 2-3. If more than two converted values are numeric, the earlier pair
                ' wins. If no pair is numeric, no box is written. Every branch solves the same two
                ' rules, v3 = v0 * v1 and v2 = v0 / v1, where vN is the value at index N. For
                ' example, v0 = 12 and v1 = 3 give v3 = 36 and v2 = 4.
                Iput4 = CDbl(uval_converted(0)) * CDbl(uval_converted(1))
                ' Division on Double values never throws. A v1 of 0 gives Infinity, or NaN when v0
                ' is also 0, and that result is carried on as text into the output conversion.
                Iput3 = CDbl(uval_converted(0)) / CDbl(uval_converted(1))

                ' The results go into b so the output conversion can turn them back into text with
                ' CStr. Iput4 and Iput3 are not local, so they also keep these values after the
                ' method returns.
                b(3) = Iput4
                b(2) = Iput3

                ' Results are converted the other way, from the arrUnitNameorig unit to the
                ' arrUnitNamemetnus unit, so the name and ID arguments are swapped compared with
                ' the input conversion. The same pass-through rules apply. If the arrUnitNameorig
                ' name is a temperature and the other name is not, output_converted stays empty
                ' and that empty text is what gets formatted into the box.
                If arrUnitNameorig(3) = Nothing Then
                    ' Output conversion tests arrUnitNameorig first, the mirror of the input
                    ' order. The three pass-through cases are still the same: either name missing,
                    ' or both names equal.
                    output_converted(3) = CStr(b(3))
                ElseIf arrUnitNamemetnus(3) = Nothing Then
                    output_converted(3) = CStr(b(3))
                ElseIf arrUnitNameorig(3) = arrUnitNamemetnus(3) Then
                    output_converted(3) = CStr(b(3))
                Else

                    If arrUnitNameorig(3) = "°C" Or arrUnitNameorig(3) = "°F" Or arrUnitNameorig(3) = "°K" Or arrUnitNameorig(3) = "°R" Then
                        If arrUnitNamemetnus(3) = "°C" Or arrUnitNamemetnus(3) = "°F" Or arrUnitNamemetnus(3) = "°K" Or arrUnitNamemetnus(3) = "°R" Then

                            ' Here the arrUnitNameorig name is the source and the
                            ' arrUnitNamemetnus name the target, the reverse of the input step, so
                            ' a result goes back into the unit the box was entered in.
                            output_converted(3) = doconvert_temp(CStr(b(3)), arrUnitNameorig(3), arrUnitNamemetnus(3))
                        End If
                    Else

                        ' The IDs are swapped in the same way as the names, so each ID stays
                        ' paired with its own name.
                        output_converted(3) = DoConvert_mus_orig(CStr(b(3)), arrUnitNameorig(3), arrUnitNamemetnus(3), arrUnitIDorig(3), arrUnitIDmetnus(3))
                    End If
                End If

                ' Index 2 is converted after index 3 in this branch. The two conversions read and
                ' write separate slots, so their order does not change either result.
                If arrUnitNameorig(2) = Nothing Then
                    output_converted(2) = CStr(b(2))
                ElseIf arrUnitNamemetnus(2) = Nothing Then
                    output_converted(2) = CStr(b(2))
                ElseIf arrUnitNameorig(2) = arrUnitNamemetnus(2) Then
                    output_converted(2) = CStr(b(2))
                Else

                    If arrUnitNameorig(2) = "°C" Or arrUnitNameorig(2) = "°F" Or arrUnitNameorig(2) = "°K" Or arrUnitNameorig(2) = "°R" Then
                        If arrUnitNamemetnus(2) = "°C" Or arrUnitNamemetnus(2) = "°F" Or arrUnitNamemetnus(2) = "°K" Or arrUnitNamemetnus(2) = "°R" Then

                            output_converted(2) = doconvert_temp(CStr(b(2)), arrUnitNameorig(2), arrUnitNamemetnus(2))
                        End If
                    Else

                        output_converted(2) = DoConvert_mus_orig(CStr(b(2)), arrUnitNameorig(2), arrUnitNamemetnus(2), arrUnitIDorig(2), arrUnitIDmetnus(2))
                    End If
                End If


                ' Only the two solved boxes are overwritten. The two input boxes keep their text,
                ' even when a cnvN value was used in its place.
                txtValues4.Text = Ans_Format_function(output_converted(3))
                ' Ans_Format_function receives output_converted as text. An empty string from a
                ' skipped temperature conversion, or the text of an Infinity or NaN result, is
                ' therefore what it formats.
                txtValues3.Text = Ans_Format_function(output_converted(2))

                '*****************************************************
                '*****************************************************
            ElseIf IsNumeric(uval_converted(0)) = True And IsNumeric(uval_converted(2)) = True Then

                ' For example, v0 = 12 and v2 = 4 give v1 = 3 and v3 = 144 / 4 = 36. A v2 of 0
                ' gives Infinity or NaN instead of an error.
                Iput2 = CDbl(uval_converted(0)) / CDbl(uval_converted(2))

                ' Here ^ binds tighter than /, so this is v0 squared divided by v2.
                Iput4 = CDbl(uval_converted(0)) ^ 2 / CDbl(uval_converted(2))

                ' Rearranging v2 = v0 / v1 gives v1 = v0 / v2, and v3 = v0 * v1 then becomes v0
                ' squared over v2. Both results use only the two inputs, so neither line depends
                ' on the other.
                b(1) = Iput2
                b(3) = Iput4


                ' Boxes 2 and 4 are the unknowns in this branch, so only slots 1 and 3 are
                ' converted back. Slots 0 and 2 of output_converted stay empty.
                If arrUnitNameorig(1) = Nothing Then
                    output_converted(1) = CStr(b(1))
                ElseIf arrUnitNamemetnus(1) = Nothing Then
                    output_converted(1) = CStr(b(1))
                ElseIf arrUnitNameorig(1) = arrUnitNamemetnus(1) Then
                    output_converted(1) = CStr(b(1))
                Else

                    If arrUnitNameorig(1) = "°C" Or arrUnitNameorig(1) = "°F" Or arrUnitNameorig(1) = "°K" Or arrUnitNameorig(1) = "°R" Then
                        If arrUnitNamemetnus(1) = "°C" Or arrUnitNamemetnus(1) = "°F" Or arrUnitNamemetnus(1) = "°K" Or arrUnitNamemetnus(1) = "°R" Then

                            output_converted(1) = doconvert_temp(CStr(b(1)), arrUnitNameorig(1), arrUnitNamemetnus(1))
                        End If
                    Else

                        output_converted(1) = DoConvert_mus_orig(CStr(b(1)), arrUnitNameorig(1), arrUnitNamemetnus(1), arrUnitIDorig(1), arrUnitIDmetnus(1))
                    End If
                End If

                ' Slot 3 goes through the same block as in the first pair, since box 4 is an
                ' unknown here too.
                If arrUnitNameorig(3) = Nothing Then
                    output_converted(3) = CStr(b(3))
                ElseIf arrUnitNamemetnus(3) = Nothing Then
                    output_converted(3) = CStr(b(3))
                ElseIf arrUnitNameorig(3) = arrUnitNamemetnus(3) Then
                    output_converted(3) = CStr(b(3))
                Else

                    If arrUnitNameorig(3) = "°C" Or arrUnitNameorig(3) = "°F" Or arrUnitNameorig(3) = "°K" Or arrUnitNameorig(3) = "°R" Then
                        If arrUnitNamemetnus(3) = "°C" Or arrUnitNamemetnus(3) = "°F" Or arrUnitNamemetnus(3) = "°K" Or arrUnitNamemetnus(3) = "°R" Then

                            output_converted(3) = doconvert_temp(CStr(b(3)), arrUnitNameorig(3), arrUnitNamemetnus(3))
                        End If
                    Else

                        output_converted(3) = DoConvert_mus_orig(CStr(b(3)), arrUnitNameorig(3), arrUnitNamemetnus(3), arrUnitIDorig(3), arrUnitIDmetnus(3))
                    End If
                End If


                ' Boxes 1 and 3 hold the inputs here and keep their text.
                txtValues2.Text = Ans_Format_function(output_converted(1))
                txtValues4.Text = Ans_Format_function(output_converted(3))


                '*****************************************************
                '*****************************************************
            ElseIf IsNumeric(uval_converted(0)) = True And IsNumeric(uval_converted(3)) = True Then

                ' For example, v0 = 12 and v3 = 36 give v1 = 3 and v2 = 144 / 36 = 4. Here ^ binds
                ' tighter than /, so the second line is v0 squared divided by v3.
                Iput2 = CDbl(uval_converted(3)) / CDbl(uval_converted(0))
                ' From v3 = v0 * v1, v1 = v3 / v0, and then v2 = v0 / v1 = v0 squared over v3. A
                ' v0 of 0 makes Iput2 Infinity or NaN, and a v3 of 0 does the same to Iput3.
                Iput3 = CDbl(uval_converted(0)) ^ 2 / CDbl(uval_converted(3))

                ' b(1) and b(2) feed boxes 2 and 3, the two unknowns of this pair.
                b(1) = Iput2
                b(2) = Iput3


                If arrUnitNameorig(1) = Nothing Then
                    output_converted(1) = CStr(b(1))
                ElseIf arrUnitNamemetnus(1) = Nothing Then
                    output_converted(1) = CStr(b(1))
                ElseIf arrUnitNameorig(1) = arrUnitNamemetnus(1) Then
                    output_converted(1) = CStr(b(1))
                Else

                    If arrUnitNameorig(1) = "°C" Or arrUnitNameorig(1) = "°F" Or arrUnitNameorig(1) = "°K" Or arrUnitNameorig(1) = "°R" Then
                        If arrUnitNamemetnus(1) = "°C" Or arrUnitNamemetnus(1) = "°F" Or arrUnitNamemetnus(1) = "°K" Or arrUnitNamemetnus(1) = "°R" Then

                            output_converted(1) = doconvert_temp(CStr(b(1)), arrUnitNameorig(1), arrUnitNamemetnus(1))
                        End If
                    Else

                        output_converted(1) = DoConvert_mus_orig(CStr(b(1)), arrUnitNameorig(1), arrUnitNamemetnus(1), arrUnitIDorig(1), arrUnitIDmetnus(1))
                    End If
                End If

                If arrUnitNameorig(2) = Nothing Then
                    output_converted(2) = CStr(b(2))
                ElseIf arrUnitNamemetnus(2) = Nothing Then
                    output_converted(2) = CStr(b(2))
                ElseIf arrUnitNameorig(2) = arrUnitNamemetnus(2) Then
                    output_converted(2) = CStr(b(2))
                Else

                    If arrUnitNameorig(2) = "°C" Or arrUnitNameorig(2) = "°F" Or arrUnitNameorig(2) = "°K" Or arrUnitNameorig(2) = "°R" Then
                        If arrUnitNamemetnus(2) = "°C" Or arrUnitNamemetnus(2) = "°F" Or arrUnitNamemetnus(2) = "°K" Or arrUnitNamemetnus(2) = "°R" Then

                            output_converted(2) = doconvert_temp(CStr(b(2)), arrUnitNameorig(2), arrUnitNamemetnus(2))
                        End If
                    Else

                        output_converted(2) = DoConvert_mus_orig(CStr(b(2)), arrUnitNameorig(2), arrUnitNamemetnus(2), arrUnitIDorig(2), arrUnitIDmetnus(2))
                    End If
                End If

                ' Boxes 1 and 4 hold the inputs here and keep their text.
                txtValues2.Text = Ans_Format_function(output_converted(1))
                txtValues3.Text = Ans_Format_function(output_converted(2))
                '*****************************************************
                '*****************************************************

            ElseIf IsNumeric(uval_converted(1)) = True And IsNumeric(uval_converted(2)) = True Then

                ' For example, v1 = 3 and v2 = 4 give v0 = 12 and v3 = 9 * 4 = 36.
                Iput1 = CDbl(uval_converted(1)) * CDbl(uval_converted(2))
                ' From v2 = v0 / v1, v0 = v1 * v2, and v3 = v0 * v1 becomes v1 squared times v2.
                ' Neither line divides, so a zero input gives 0 rather than Infinity or NaN.
                Iput4 = CDbl(uval_converted(1)) ^ 2 * CDbl(uval_converted(2))

                ' b(0) and b(3) feed boxes 1 and 4.
                b(0) = Iput1
                b(3) = Iput4

                ' Slot 0 is converted back with its own index-0 names and IDs. The units used for
                ' the inputs at indexes 1 and 2 play no part in it.
                If arrUnitNameorig(0) = Nothing Then
                    output_converted(0) = CStr(b(0))
                ElseIf arrUnitNamemetnus(0) = Nothing Then
                    output_converted(0) = CStr(b(0))
                ElseIf arrUnitNameorig(0) = arrUnitNamemetnus(0) Then
                    output_converted(0) = CStr(b(0))
                Else

                    If arrUnitNameorig(0) = "°C" Or arrUnitNameorig(0) = "°F" Or arrUnitNameorig(0) = "°K" Or arrUnitNameorig(0) = "°R" Then
                        If arrUnitNamemetnus(0) = "°C" Or arrUnitNamemetnus(0) = "°F" Or arrUnitNamemetnus(0) = "°K" Or arrUnitNamemetnus(0) = "°R" Then

                            output_converted(0) = doconvert_temp(CStr(b(0)), arrUnitNameorig(0), arrUnitNamemetnus(0))
                        End If
                    Else

                        output_converted(0) = DoConvert_mus_orig(CStr(b(0)), arrUnitNameorig(0), arrUnitNamemetnus(0), arrUnitIDorig(0), arrUnitIDmetnus(0))
                    End If
                End If

                If arrUnitNameorig(3) = Nothing Then
                    output_converted(3) = CStr(b(3))
                ElseIf arrUnitNamemetnus(3) = Nothing Then
                    output_converted(3) = CStr(b(3))
                ElseIf arrUnitNameorig(3) = arrUnitNamemetnus(3) Then
                    output_converted(3) = CStr(b(3))
                Else

                    If arrUnitNameorig(3) = "°C" Or arrUnitNameorig(3) = "°F" Or arrUnitNameorig(3) = "°K" Or arrUnitNameorig(3) = "°R" Then
                        If arrUnitNamemetnus(3) = "°C" Or arrUnitNamemetnus(3) = "°F" Or arrUnitNamemetnus(3) = "°K" Or arrUnitNamemetnus(3) = "°R" Then

                            output_converted(3) = doconvert_temp(CStr(b(3)), arrUnitNameorig(3), arrUnitNamemetnus(3))
                        End If
                    Else

                        output_converted(3) = DoConvert_mus_orig(CStr(b(3)), arrUnitNameorig(3), arrUnitNamemetnus(3), arrUnitIDorig(3), arrUnitIDmetnus(3))
                    End If
                End If

                ' Boxes 2 and 3 hold the inputs here and keep their text.
                txtValues1.Text = Ans_Format_function(output_converted(0))
                txtValues4.Text = Ans_Format_function(output_converted(3))

                '*****************************************************
                '*****************************************************
            ElseIf IsNumeric(uval_converted(1)) = True And IsNumeric(uval_converted(3)) = True Then

                ' From v3 = v0 * v1, v0 = v3 / v1. A v1 of 0 gives Infinity, or NaN when v3 is
                ' also 0, in both lines of this branch.
                Iput1 = CDbl(uval_converted(3)) / CDbl(uval_converted(1))
                ' The square applies to v1 only. For example, v1 = 3 and v3 = 36 give v0 = 36 / 3
                ' = 12 and v2 = 36 / 9 = 4.
                Iput3 = CDbl(uval_converted(3)) / CDbl(uval_converted(1)) ^ 2

                ' b(0) and b(2) feed boxes 1 and 3.
                b(0) = Iput1
                b(2) = Iput3


                If arrUnitNameorig(0) = Nothing Then
                    output_converted(0) = CStr(b(0))
                ElseIf arrUnitNamemetnus(0) = Nothing Then
                    output_converted(0) = CStr(b(0))
                ElseIf arrUnitNameorig(0) = arrUnitNamemetnus(0) Then
                    output_converted(0) = CStr(b(0))
                Else

                    If arrUnitNameorig(0) = "°C" Or arrUnitNameorig(0) = "°F" Or arrUnitNameorig(0) = "°K" Or arrUnitNameorig(0) = "°R" Then
                        If arrUnitNamemetnus(0) = "°C" Or arrUnitNamemetnus(0) = "°F" Or arrUnitNamemetnus(0) = "°K" Or arrUnitNamemetnus(0) = "°R" Then

                            output_converted(0) = doconvert_temp(CStr(b(0)), arrUnitNameorig(0), arrUnitNamemetnus(0))
                        End If
                    Else

                        output_converted(0) = DoConvert_mus_orig(CStr(b(0)), arrUnitNameorig(0), arrUnitNamemetnus(0), arrUnitIDorig(0), arrUnitIDmetnus(0))
                    End If
                End If

                If arrUnitNameorig(2) = Nothing Then
                    output_converted(2) = CStr(b(2))
                ElseIf arrUnitNamemetnus(2) = Nothing Then
                    output_converted(2) = CStr(b(2))
                ElseIf arrUnitNameorig(2) = arrUnitNamemetnus(2) Then
                    output_converted(2) = CStr(b(2))
                Else

                    If arrUnitNameorig(2) = "°C" Or arrUnitNameorig(2) = "°F" Or arrUnitNameorig(2) = "°K" Or arrUnitNameorig(2) = "°R" Then
                        If arrUnitNamemetnus(2) = "°C" Or arrUnitNamemetnus(2) = "°F" Or arrUnitNamemetnus(2) = "°K" Or arrUnitNamemetnus(2) = "°R" Then

                            output_converted(2) = doconvert_temp(CStr(b(2)), arrUnitNameorig(2), arrUnitNamemetnus(2))
                        End If
                    Else

                        output_converted(2) = DoConvert_mus_orig(CStr(b(2)), arrUnitNameorig(2), arrUnitNamemetnus(2), arrUnitIDorig(2), arrUnitIDmetnus(2))
                    End If
                End If

                ' Boxes 2 and 4 hold the inputs here and keep their text.
                txtValues1.Text = Ans_Format_function(output_converted(0))
                txtValues3.Text = Ans_Format_function(output_converted(2))

                '*****************************************************
                '*****************************************************

            ElseIf IsNumeric(uval_converted(2)) = True And IsNumeric(uval_converted(3)) = True Then

                ' Math.Sqrt returns the non-negative root, so v0 and v1 never come out negative
                ' here. A negative v3 * v2 or v3 / v2 gives NaN rather than an error. For example,
                ' v2 = 4 and v3 = 36 give v0 = Sqrt(144) = 12 and v1 = Sqrt(9) = 3.
                Iput1 = Math.Sqrt(CDbl(uval_converted(3)) * CDbl(uval_converted(2)))
                ' v3 * v2 = (v0 * v1) * (v0 / v1) = v0 squared, and v3 / v2 = v1 squared, so each
                ' root gives back the magnitude. A v2 of 0 makes this second root Infinity for a
                ' positive v3, and NaN for a zero or negative v3.
                Iput2 = Math.Sqrt(CDbl(uval_converted(3)) / CDbl(uval_converted(2)))

                ' b(0) and b(1) feed boxes 1 and 2.
                b(0) = Iput1
                b(1) = Iput2

                If arrUnitNameorig(0) = Nothing Then
                    output_converted(0) = CStr(b(0))
                ElseIf arrUnitNamemetnus(0) = Nothing Then
                    output_converted(0) = CStr(b(0))
                ElseIf arrUnitNameorig(0) = arrUnitNamemetnus(0) Then
                    output_converted(0) = CStr(b(0))
                Else

                    If arrUnitNameorig(0) = "°C" Or arrUnitNameorig(0) = "°F" Or arrUnitNameorig(0) = "°K" Or arrUnitNameorig(0) = "°R" Then
                        If arrUnitNamemetnus(0) = "°C" Or arrUnitNamemetnus(0) = "°F" Or arrUnitNamemetnus(0) = "°K" Or arrUnitNamemetnus(0) = "°R" Then

                            output_converted(0) = doconvert_temp(CStr(b(0)), arrUnitNameorig(0), arrUnitNamemetnus(0))
                        End If
                    Else

                        output_converted(0) = DoConvert_mus_orig(CStr(b(0)), arrUnitNameorig(0), arrUnitNamemetnus(0), arrUnitIDorig(0), arrUnitIDmetnus(0))
                    End If
                End If

                If arrUnitNameorig(1) = Nothing Then
                    output_converted(1) = CStr(b(1))
                ElseIf arrUnitNamemetnus(1) = Nothing Then
                    output_converted(1) = CStr(b(1))
                ElseIf arrUnitNameorig(1) = arrUnitNamemetnus(1) Then
                    output_converted(1) = CStr(b(1))
                Else

                    If arrUnitNameorig(1) = "°C" Or arrUnitNameorig(1) = "°F" Or arrUnitNameorig(1) = "°K" Or arrUnitNameorig(1) = "°R" Then
                        If arrUnitNamemetnus(1) = "°C" Or arrUnitNamemetnus(1) = "°F" Or arrUnitNamemetnus(1) = "°K" Or arrUnitNamemetnus(1) = "°R" Then

                            output_converted(1) = doconvert_temp(CStr(b(1)), arrUnitNameorig(1), arrUnitNamemetnus(1))
                        End If
                    Else

                        output_converted(1) = DoConvert_mus_orig(CStr(b(1)), arrUnitNameorig(1), arrUnitNamemetnus(1), arrUnitIDorig(1), arrUnitIDmetnus(1))
                    End If
                End If

                ' Boxes 3 and 4 hold the inputs here and keep their text. This is the last pair
                ' tried. When none of the six pairs matches, the method returns without showing
                ' any message.
                txtValues1.Text = Ans_Format_function(output_converted(0))
                txtValues2.Text = Ans_Format_function(output_converted(1))

            End If

            '****************************************************


        End If
        '****************************************************************************************
    End Sub
End Class

' Computes cable tension figures for an electrical calculator form, working from the selections in
' combo boxes cboval0 to cboval7 and the number typed in txtValues0. Each method checks its inputs
' one at a time in nested If blocks and shows a message at the first empty one. When every input
' is present, it refreshes the shared input and conversion arrays and puts each result into
' arrFieldValues. Each result is then shown through fun_output_converted and Ans_Format_function
' in a txtValOP box. Both methods share flgtemp_elect, so the output hint can be turned off for
' both, and both finish by switching TabControl1 to its second page.
Option Explicit On 
Imports System.Math

Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads eight selections and one typed value, then fills txtValOP0 to txtValOP5 with six
    ''' results. All but the last of them come from the area A or the product t*I*F. A missing input
    ''' stops the method before any shared array or output is touched.
    ''' </summary>
    Public Sub frm4CableTension_Calc()
        Dim t As Double
        Dim I As Double
        Dim L As Double
        Dim A As Double
        Dim E As Double
        Dim pct As Double
        Dim angle As Double
        Dim theta As Double
        Dim F As Double
        Dim Double_Val As Double
        Dim Double_Val2 As Double
        ' cboval0 is checked again at 29 with the same result. The second check can never show its
        ' message, because this one already passed.
        If cboval0.Text = vbNullString Then
            MsgBox("First,select the item ")
        Else
            ' Vwire is reused as scratch space for each combo box index in turn, so after a
            ' complete run it holds cboval7's index. An index outside the listed cases, such as -1
            ' when text was typed rather than picked, leaves E, I, t, pct or the sign variables at
            ' their Double default of 0.
            Vwire = cboval0.SelectedIndex
            If Vwire = 0 Then
                E = 0.321
            ElseIf Vwire = 1 Then
                E = 0.1
            End If
            If cboval0.Text = vbNullString Then
                MsgBox("First,select the item ")
            Else
                Vwire = cboval0.SelectedIndex
                If Vwire = 0 Then
                    I = 0.008
                ElseIf Vwire = 1 Then
                    I = 0.006
                End If
                If cboval1.Text = vbNullString Then
                    MsgBox("First,select the item ")
                Else
                    ' The 30 entries of cboval1 map to t in increasing order, from 1620 at index 0
                    ' up to 2000000 at index 29.
                    Vwire = cboval1.SelectedIndex
                    If Vwire = 0 Then
                        t = 1620
                    ElseIf Vwire = 1 Then
                        t = 2580
                    ElseIf Vwire = 2 Then
                        t = 4110
                    ElseIf Vwire = 3 Then
                        t = 6530
                    ElseIf Vwire = 4 Then
                        t = 10380
                    ElseIf Vwire = 5 Then
                        t = 16510
                    ElseIf Vwire = 6 Then
                        t = 26240
                    ElseIf Vwire = 7 Then
                        t = 41740
                    ElseIf Vwire = 8 Then
                        t = 52620
                    ElseIf Vwire = 9 Then
                        t = 66360
                    ElseIf Vwire = 10 Then
                        t = 83690
                    ElseIf Vwire = 11 Then
                        t = 105600
                    ElseIf Vwire = 12 Then
                        t = 133100
                    ElseIf Vwire = 13 Then
                        t = 167800
                    ElseIf Vwire = 14 Then
                        t = 211600
                    ElseIf Vwire = 15 Then
                        t = 250000
                    ElseIf Vwire = 16 Then
                        t = 300000
                    ElseIf Vwire = 17 Then
                        t = 350000
                    ElseIf Vwire = 18 Then
                        t = 400000
                    ElseIf Vwire = 19 Then
                        t = 500000
                    ElseIf Vwire = 20 Then
                        t = 600000
                    ElseIf Vwire = 21 Then
                        t = 700000
                    ElseIf Vwire = 22 Then
                        t = 750000
                    ElseIf Vwire = 23 Then
                        t = 800000
                    ElseIf Vwire = 24 Then
                        t = 900000
                    ElseIf Vwire = 25 Then
                        t = 1000000
                    ElseIf Vwire = 26 Then
                        t = 1250000
                    ElseIf Vwire = 27 Then
                        t = 1500000
                    ElseIf Vwire = 28 Then
                        t = 1750000
                    ElseIf Vwire = 29 Then
                        t = 2000000
                    End If
                    If cboval2.Text = vbNullString Then
                        MsgBox("First,select the item ")
                    Else
                        ' The combo box text is converted to Double implicitly. Text that is not a
                        ' number raises an InvalidCastException here, before any shared array is
                        ' cleared. L is used only in L1 and M1 below.
                        L = cboval2.Text
                        If cboval3.Text = vbNullString Then
                            MsgBox("First,select the item ")
                        Else
                            ' Index 0 gives 0.0001 and index 1 gives 0. Between indices 2 and 96,
                            ' pct is (index - 1) / 100, so index 12 gives 0.11. Entries above 96
                            ' take the listed values, up to 1 at index 101.
                            Vwire = cboval3.SelectedIndex
                            If Vwire = 0 Then
                                pct = 0.0001
                            ElseIf Vwire = 1 Then
                                pct = 0
                            ElseIf Vwire = 2 Then
                                pct = 0.01
                            ElseIf Vwire = 3 Then
                                pct = 0.02
                            ElseIf Vwire = 4 Then
                                pct = 0.03
                            ElseIf Vwire = 5 Then
                                pct = 0.04
                            ElseIf Vwire = 6 Then
                                pct = 0.05
                            ElseIf Vwire = 7 Then
                                pct = 0.06
                            ElseIf Vwire = 8 Then
                                pct = 0.07
                            ElseIf Vwire = 9 Then
                                pct = 0.08
                            ElseIf Vwire = 10 Then
                                pct = 0.09
                            ElseIf Vwire = 11 Then
                                pct = 0.1
                            ElseIf Vwire = 12 Then
                                pct = 0.11
                            ElseIf Vwire = 13 Then
                                pct = 0.12
                            ElseIf Vwire = 14 Then
                                pct = 0.13
                            ElseIf Vwire = 15 Then
                                pct = 0.14
                            ElseIf Vwire = 16 Then
                                pct = 0.15
                            ElseIf Vwire = 17 Then
                                pct = 0.16
                            ElseIf Vwire = 18 Then
                                pct = 0.17
                            ElseIf Vwire = 19 Then
                                pct = 0.18
                            ElseIf Vwire = 20 Then
                                pct = 0.19
                            ElseIf Vwire = 21 Then
                                pct = 0.2
                            ElseIf Vwire = 22 Then
                                pct = 0.21
                            ElseIf Vwire = 23 Then
                                pct = 0.22
                            ElseIf Vwire = 24 Then
                                pct = 0.23
                            ElseIf Vwire = 25 Then
                                pct = 0.24
                            ElseIf Vwire = 26 Then
                                pct = 0.25
                            ElseIf Vwire = 27 Then
                                pct = 0.26
                            ElseIf Vwire = 28 Then
                                pct = 0.27
                            ElseIf Vwire = 29 Then
                                pct = 0.28
                            ElseIf Vwire = 30 Then
                                pct = 0.29
                            ElseIf Vwire = 31 Then
                                pct = 0.3
                            ElseIf Vwire = 32 Then
                                pct = 0.31
                            ElseIf Vwire = 33 Then
                                pct = 0.32
                            ElseIf Vwire = 34 Then
                                pct = 0.33
                            ElseIf Vwire = 35 Then
                                pct = 0.34
                            ElseIf Vwire = 36 Then
                                pct = 0.35
                            ElseIf Vwire = 37 Then
                                pct = 0.36
                            ElseIf Vwire = 38 Then
                                pct = 0.37
                            ElseIf Vwire = 39 Then
                                pct = 0.38
                            ElseIf Vwire = 40 Then
                                pct = 0.39
                            ElseIf Vwire = 41 Then
                                pct = 0.4
                            ElseIf Vwire = 42 Then
                                pct = 0.41
                            ElseIf Vwire = 43 Then
                                pct = 0.42
                            ElseIf Vwire = 44 Then
                                pct = 0.43
                            ElseIf Vwire = 45 Then
                                pct = 0.44
                            ElseIf Vwire = 46 Then
                                pct = 0.45
                            ElseIf Vwire = 47 Then
                                pct = 0.46
                            ElseIf Vwire = 48 Then
                                pct = 0.47
                            ElseIf Vwire = 49 Then
                                pct = 0.48
                            ElseIf Vwire = 50 Then
                                pct = 0.49
                            ElseIf Vwire = 51 Then
                                pct = 0.5
                            ElseIf Vwire = 52 Then
                                pct = 0.51
                            ElseIf Vwire = 53 Then
                                pct = 0.52
                            ElseIf Vwire = 54 Then
                                pct = 0.53
                            ElseIf Vwire = 55 Then
                                pct = 0.54
                            ElseIf Vwire = 56 Then
                                pct = 0.55
                            ElseIf Vwire = 57 Then
                                pct = 0.56
                            ElseIf Vwire = 58 Then
                                pct = 0.57
                            ElseIf Vwire = 59 Then
                                pct = 0.58
                            ElseIf Vwire = 60 Then
                                pct = 0.59
                            ElseIf Vwire = 61 Then
                                pct = 0.6
                            ElseIf Vwire = 62 Then
                                pct = 0.61
                            ElseIf Vwire = 63 Then
                                pct = 0.62
                            ElseIf Vwire = 64 Then
                                pct = 0.63
                            ElseIf Vwire = 65 Then
                                pct = 0.64
                            ElseIf Vwire = 66 Then
                                pct = 0.65
                            ElseIf Vwire = 67 Then
                                pct = 0.66
                            ElseIf Vwire = 68 Then
                                pct = 0.67
                            ElseIf Vwire = 69 Then
                                pct = 0.68
                            ElseIf Vwire = 70 Then
                                pct = 0.69
                            ElseIf Vwire = 71 Then
                                pct = 0.7
                            ElseIf Vwire = 72 Then
                                pct = 0.71
                            ElseIf Vwire = 73 Then
                                pct = 0.72
                            ElseIf Vwire = 74 Then
                                pct = 0.73
                            ElseIf Vwire = 75 Then
                                pct = 0.74
                            ElseIf Vwire = 76 Then
                                pct = 0.75
                            ElseIf Vwire = 77 Then
                                pct = 0.76
                            ElseIf Vwire = 78 Then
                                pct = 0.77
                            ElseIf Vwire = 79 Then
                                pct = 0.78
                            ElseIf Vwire = 80 Then
                                pct = 0.79
                            ElseIf Vwire = 81 Then
                                pct = 0.8
                            ElseIf Vwire = 82 Then
                                pct = 0.81
                            ElseIf Vwire = 83 Then
                                pct = 0.82
                            ElseIf Vwire = 84 Then
                                pct = 0.83
                            ElseIf Vwire = 85 Then
                                pct = 0.84
                            ElseIf Vwire = 86 Then
                                pct = 0.85
                            ElseIf Vwire = 87 Then
                                pct = 0.86
                            ElseIf Vwire = 88 Then
                                pct = 0.87
                            ElseIf Vwire = 89 Then
                                pct = 0.88
                            ElseIf Vwire = 90 Then
                                pct = 0.89
                            ElseIf Vwire = 91 Then
                                pct = 0.9
                            ElseIf Vwire = 92 Then
                                pct = 0.91
                            ElseIf Vwire = 93 Then
                                pct = 0.92
                            ElseIf Vwire = 94 Then
                                pct = 0.93
                            ElseIf Vwire = 95 Then
                                pct = 0.94
                            ElseIf Vwire = 96 Then
                                pct = 0.95
                            ElseIf Vwire = 97 Then
                                pct = 0.96
                            ElseIf Vwire = 98 Then
                                pct = 0.97
                            ElseIf Vwire = 99 Then
                                pct = 0.98
                            ElseIf Vwire = 100 Then
                                pct = 0.99
                            ElseIf Vwire = 101 Then
                                pct = 1
                            End If
                            ' The same implicit conversion applies to F. F is used both as a
                            ' multiplier and as the threshold at 382.
                            If cboval4.Text = vbNullString Then
                                MsgBox("First,select the item ")
                            Else
                                F = cboval4.Text
                                If cboval5.Text = vbNullString Then
                                    MsgBox("First,select the item ")
                                Else
                                    ' Double_Val is +1 for index 0 and -1 for index 1. It decides
                                    ' whether pct adds to or takes away from the area A at 377.
                                    Vwire = cboval5.SelectedIndex
                                    If Vwire = 0 Then
                                        Double_Val = 1
                                    ElseIf Vwire = 1 Then
                                        Double_Val = -1
                                    End If
                                    If cboval6.Text = vbNullString Then
                                        MsgBox("First,select the item ")
                                    Else
                                        ' The selected index itself is the angle, so index 30
                                        ' means 30 degrees.
                                        angle = cboval6.SelectedIndex
                                        ' Sin and Cos take radians, so dividing by this constant
                                        ' turns the degree count into radians. For example, index
                                        ' 90 gives about 1.5708.
                                        theta = angle / 57.29577951308
                                        If cboval7.Text = vbNullString Then
                                            MsgBox("First,select the item ")
                                        Else
                                            ' Double_Val2 is +1 or -1. It is used twice in V, once
                                            ' inside M1 and once as an outer factor.
                                            Vwire = cboval7.SelectedIndex
                                            If Vwire = 0 Then
                                                Double_Val2 = 1
                                            ElseIf Vwire = 1 Then
                                                Double_Val2 = -1
                                            End If
                                            ' The typed value is only checked here, after every
                                            ' combo box has passed. IsNumeric stops text that
                                            ' would otherwise break the later conversion of input
                                            ' 0.
                                            If txtValues0.Text = vbNullString Then
                                                MsgBox("Please enter a value first", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
                                            ElseIf IsNumeric(txtValues0.Text) = False Then
                                                MsgBox("Invalid input", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
                                            Else
                                                ' Slots 0 to 3 of the three shared string arrays are
                                                ' blanked, so values left over from an earlier
                                                ' calculation on the form cannot leak into this one.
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
                                                ' When registry.strnum is empty, the raw text box
                                                ' value is used. Otherwise a non-empty cnv1 takes
                                                ' its place, and the text box is used only when cnv1
                                                ' is also empty.
                                                If Len(registry.strnum) = 0 Then
                                                    arrtxtValues(0) = txtValues0.Text
                                                Else
                                                    If Len(cnv1) <> 0 Then
                                                        arrtxtValues(0) = cnv1
                                                    Else
                                                        arrtxtValues(0) = txtValues0.Text
                                                    End If
                                                End If


                                                ' Output slot 1 simply echoes the tabulated t, so
                                                ' the user sees the value picked by cboval1.
                                                arrFieldValues(1) = t
                                                ' Each result follows the same pattern: it is stored
                                                ' in arrFieldValues at a slot index, then read back
                                                ' through fun_output_converted with that same index
                                                ' and formatted for its text box. The slot number
                                                ' and the output box must therefore stay paired.
                                                txtValOP0.Text = Ans_Format_function(fun_output_converted(1))
                                                Dim gu As Double
                                                ' gu is pct with the sign from cboval5. For example,
                                                ' pct 0.1 with index 1 gives -0.1.
                                                gu = (pct * Double_Val)
                                                ' A is the base product times (1 + gu). With t 1620,
                                                ' F 1, E 0.321 and gu 0, A is about 0.0049011. With
                                                ' gu 0.1 it becomes 1.1 times that, about 0.0053912.
                                                A = ((((7.854E-07 * t * F * 12 * E) + (gu * (7.854E-07 * t * F * 12 * E)))))
                                                arrFieldValues(2) = A
                                                txtValOP1.Text = Ans_Format_function(fun_output_converted(2))
                                                Dim C, s As Double
                                                ' s is t*I*F, reduced by 20 percent once F reaches
                                                ' 4. With t 1620 and I 0.008, F 2 gives 25.92, while
                                                ' F 5 gives 64.8 less 20 percent, which is 51.84.
                                                If F < 4 Then
                                                    s = (t * I * F)
                                                Else
                                                    s = (t * I * F) - (0.2 * (t * I * F))
                                                End If
                                                arrFieldValues(3) = s
                                                txtValOP2.Text = Ans_Format_function(fun_output_converted(3))
                                                Dim C1, K1, L1, M1 As Double
                                                ' The four helpers split C and V into parts. C1 and
                                                ' L1 repeat the factors of the base area without the
                                                ' pct term, so C does not depend on pct.
                                                C1 = (7.854E-07 * t)
                                                K1 = t * I * F
                                                L1 = (C1 * 12 * F * E * L)
                                                ' M1 is Sin(theta) plus the signed L times
                                                ' Cos(theta). At 0 degrees it reduces to Double_Val2
                                                ' * L, and at 90 degrees it is just 1.
                                                M1 = (Sin(theta) + (Double_Val2 * L) * Cos(theta))
                                                ' t and F cancel, so C equals I / (7.854E-07 * 12 *
                                                ' E * L). Double division does not throw, so an L of
                                                ' 0 gives an infinite C, and a t or F of 0 gives
                                                ' NaN.
                                                C = (K1 / L1)
                                                arrFieldValues(4) = C
                                                txtValOP3.Text = Ans_Format_function(fun_output_converted(4))
                                                Dim V As Double
                                                ' V multiplies the converted input 0, the area A and
                                                ' M1, all scaled by Double_Val2. Because M1 also
                                                ' holds Double_Val2 in its L term, flipping cboval7
                                                ' changes only the sign of the Sin term in the
                                                ' result.
                                                V = (Double_Val2 * (fun_uval_converted(0) * A) * M1)
                                                arrFieldValues(6) = V
                                                txtValOP5.Text = Ans_Format_function(fun_output_converted(6))
                                                Dim sp As Double
                                                ' sp is a fixed 25 times A. It goes to slot 5 and
                                                ' txtValOP4, and it is written after V, which goes
                                                ' to slot 6 and txtValOP5.
                                                sp = (A * 25)
                                                arrFieldValues(5) = sp
                                                txtValOP4.Text = Ans_Format_function(fun_output_converted(5))
                                                ' The hint appears while flgtemp_elect is 0.
                                                ' Answering No sets it to 1, which suppresses the
                                                ' hint here and in frm4CableTension2_Calc, since
                                                ' both methods read the same flag.
                                                If flgtemp_elect = 0 Then
                                                    msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- CYVELOR Tech")
                                                    If msgbox_yn_elect = vbYes Then
                                                        flgtemp_elect = 0
                                                    ElseIf msgbox_yn_elect = vbNo Then
                                                        flgtemp_elect = 1
                                                    End If
                                                End If
                                                ' Selecting tab index 1 happens only after every
                                                ' output box has been filled. A failed validation
                                                ' leaves the current tab in place.
                                                TabControl1.SelectedIndex = 1
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Uses three combo box inputs and the typed value to fill three outputs: a sum a, a scaled
    ''' ratio m1 and a scaled product B. F acts in both scalings as a fraction of 24.
    ''' </summary>
    Public Sub frm4CableTension2_Calc()
        Dim d3 As Double
        Dim F As Double
        Dim N As Double
        If cboval0.Text = vbNullString Then
            MsgBox("First,select the item ")
        Else
            ' d3 is the cboval0 text converted implicitly to Double. It is later added to the
            ' converted input.
            d3 = cboval0.Text
            If cboval1.Text = vbNullString Then
                MsgBox("First,select the item ")
            Else
                ' F is one more than the selected index, so the first entry gives 1 and the
                ' divisor at 473 is never 0 for a picked entry. An index of -1 from typed text
                ' would give F = 0 and an infinite or NaN m1.
                F = cboval1.SelectedIndex + 1
                If cboval2.Text = vbNullString Then
                    MsgBox("First,select the item ")
                Else
                    ' N is the cboval2 text converted implicitly. Non-numeric text raises an
                    ' InvalidCastException before any output is written.
                    N = cboval2.Text
                    If txtValues0.Text = vbNullString Then
                        MsgBox("Please enter a value first", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
                    ElseIf IsNumeric(txtValues0.Text) = False Then
                        MsgBox("Invalid input", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
                    Else
                        ' The shared arrays are reset here exactly as in frm4CableTension_Calc, so
                        ' input slot 0 is the only one this calculation sets.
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
                        ' This is the same source choice for input 0 as in the first method, with
                        ' cnv1 taking priority whenever registry.strnum and cnv1 are both
                        ' non-empty.
                        If Len(registry.strnum) = 0 Then
                            arrtxtValues(0) = txtValues0.Text
                        Else
                            If Len(cnv1) <> 0 Then
                                arrtxtValues(0) = cnv1
                            Else
                                arrtxtValues(0) = txtValues0.Text
                            End If
                        End If

                        Dim m1, B As Double
                        Dim a As Double
                        ' a adds d3 to the converted input 0. For example, a converted input of 10
                        ' with d3 of 2 gives a = 12.
                        a = fun_uval_converted(0) + d3

                        ' Dividing by F/24 is the same as multiplying by 24/F. With a = 12 and F =
                        ' 4, m1 is 72.
                        m1 = a / (F / 24)
                        ' B scales N by F/24. With N = 6 and F = 4, B is 1.
                        B = N * (F / 24)

                        ' Slots 1 to 3 of arrFieldValues map to txtValOP0 to txtValOP2 in the same
                        ' index-paired way as the first method.
                        arrFieldValues(1) = a
                        txtValOP0.Text = Ans_Format_function(fun_output_converted(1))
                        arrFieldValues(2) = m1
                        txtValOP1.Text = Ans_Format_function(fun_output_converted(2))
                        arrFieldValues(3) = B
                        txtValOP2.Text = Ans_Format_function(fun_output_converted(3))
                        ' This shares flgtemp_elect with the first method, so a No answer in
                        ' either method hides the hint in both.
                        If flgtemp_elect = 0 Then
                            msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- CYVELOR Tech")
                            If msgbox_yn_elect = vbYes Then
                                flgtemp_elect = 0
                            ElseIf msgbox_yn_elect = vbNo Then
                                flgtemp_elect = 1
                            End If
                        End If
                        ' The method switches to the second tab only after all three outputs are
                        ' written.
                        TabControl1.SelectedIndex = 1
                    End If
                End If
            End If
        End If
    End Sub

End Class

' Computes wire tension figures on a form from combo box choices and typed values, in two
' procedures that follow the same path. Each checks its selections and inputs in turn and leaves
' with a message box at the first one missing. It then blanks the shared arrtxtValues,
' uval_converted and output_converted arrays and fills arrtxtValues from the typed text or from a
' cnv value. Each result is stored in an arrFieldValues slot and shown through
' fun_output_converted and Ans_Format_function in a txtValOP box, while converted inputs are read
' back through fun_uval_converted. Both procedures share the flgtemp_elect flag for a repeatable
' hint and end by switching TabControl1 to its second tab.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Class: Electrical Engineering "


#Region " 4-Wire Tension Cal "
    '4-Wire Tension
    Public Sub frm4WireTension_Calc()
        ' Reads cboval0 through cboval5 and txtValues0 and writes five results to txtValOP0
        ' through txtValOP4. A local whose Select Case gets an index with no matching case keeps
        ' its default of 0, and several results below depend on that.
        Dim ua As Double
        Dim ub As Double
        Dim uc As Double
        Dim ud As Double
        Dim ue As Double
        Dim ug As Double
        Dim uh As Double
        Dim uj As Double
        Dim uk As Double
        Dim ul As Double

        ' Both ub and ul come from the same cboval0 index. Only indices 0 and 1 set them; any
        ' other index leaves them at 0, which makes d zero and leaves c dividing by zero.
        If cboval0.Text = Nothing Then
            MsgBox("First,select the item ")
            Exit Sub
        End If
        Vwire = cboval0.SelectedIndex
        Select Case Vwire
            Case 0
                ub = 0.321
            Case 1
                ub = 0.1
        End Select

        If cboval0.Text = Nothing Then
            MsgBox("First,select the item ")
            Exit Sub
        End If
        Vwire = cboval0.SelectedIndex
        Select Case Vwire
            Case 0
                ul = 0.008
            Case 1
                ul = 0.006
        End Select

        If cboval1.Text = Nothing Then
            MsgBox("First,select the item ")
            Exit Sub
        End If
        ' Only cboval1 indices 0 to 29 set ue. Any other index leaves ue at 0, which zeroes d and
        ' b and makes c equal 0/0, giving NaN rather than an error.
        Vwire = cboval1.SelectedIndex
        Select Case Vwire
            Case 0
                ue = 1.62 * 10 ^ 3
            Case 1
                ue = 2.56 * 10 ^ 3
            Case 2
                ue = 4.11 * 10 ^ 3
            Case 3
                ue = 6.53 * 10 ^ 3
            Case 4
                ue = 10.38 * 10 ^ 3
            Case 5
                ue = 16.51 * 10 ^ 3
            Case 6
                ue = 26.24 * 10 ^ 3
            Case 7
                ue = 41.74 * 10 ^ 3
            Case 8
                ue = 52.62 * 10 ^ 3
            Case 9
                ue = 66.36 * 10 ^ 3
            Case 10
                ue = 83.69 * 10 ^ 3
            Case 11
                ue = 105.6 * 10 ^ 3
            Case 12
                ue = 133.1 * 10 ^ 3
            Case 13
                ue = 167.8 * 10 ^ 3
            Case 14
                ue = 211.6 * 10 ^ 3
            Case 15
                ue = 250 * 10 ^ 3
            Case 16
                ue = 300 * 10 ^ 3
            Case 17
                ue = 350 * 10 ^ 3
            Case 18
                ue = 400 * 10 ^ 3
            Case 19
                ue = 500 * 10 ^ 3
            Case 20
                ue = 600 * 10 ^ 3
            Case 21
                ue = 700 * 10 ^ 3
            Case 22
                ue = 750 * 10 ^ 3
            Case 23
                ue = 800 * 10 ^ 3
            Case 24
                ue = 900 * 10 ^ 3
            Case 25
                ue = 1.0 * 10 ^ 6
            Case 26
                ue = 1.25 * 10 ^ 6
            Case 27
                ue = 1.5 * 10 ^ 6
            Case 28
                ue = 1.75 * 10 ^ 6
            Case 29
                ue = 2 * 10 ^ 6
        End Select

        '-------------------------------------------------------------------------------
        'Select Pitch
        '-------------------------------------------------------------------------------
        If cboval2.Text = Nothing Then
            MsgBox("First,select the item ")
            Exit Sub
        End If
        ' uk is taken from the combo's text, not its index, and converted implicitly to Double.
        ' Text that cannot be read as a number raises an InvalidCastException here instead of
        ' showing a message box.
        uk = cboval2.Text
        '-------------------------------------------------------------------------------
        'Select Sag
        '-------------------------------------------------------------------------------
        If cboval3.Text = Nothing Then
            MsgBox("First,select the item ")
            Exit Sub
        End If
        ' Index 0 gives 0.0001 and index 1 gives 0. From there the values rise toward 1.0 at index
        ' 101, and any other index leaves uc at 0.
        Vwire = cboval3.SelectedIndex
        Select Case Vwire
            Case 0
                uc = 0.0001
            Case 1
                uc = 0
            Case 2
                uc = 0.01
            Case 3
                uc = 0.02
            Case 4
                uc = 0.03
            Case 5
                uc = 0.04
            Case 6
                uc = 0.05
            Case 7
                uc = 0.06
            Case 8
                uc = 0.07
            Case 9
                uc = 0.08
            Case 10
                uc = 0.09
            Case 11
                uc = 0.1
            Case 12
                uc = 0.11
            Case 13
                uc = 0.12
            Case 14
                uc = 0.13
            Case 15
                uc = 0.14
            Case 16
                uc = 0.15
            Case 17
                uc = 0.16
            Case 18
                uc = 0.17
            Case 19
                uc = 0.18
            Case 20
                uc = 0.19
            Case 21
                uc = 0.2
            Case 22
                uc = 0.21
            Case 23
                uc = 0.22
            Case 24
                uc = 0.23
            Case 25
                uc = 0.24
            Case 26
                uc = 0.25
            Case 27
                uc = 0.26
            Case 28
                uc = 0.27
            Case 29
                uc = 0.28
            Case 30
                uc = 0.29
            Case 31
                uc = 0.3
            Case 32
                uc = 0.31
            Case 33
                uc = 0.32
            Case 34
                uc = 0.33
            Case 35
                uc = 0.34
            Case 36
                uc = 0.35
            Case 37
                uc = 0.36
            Case 38
                uc = 0.37
            Case 39
                uc = 0.38
            Case 40
                uc = 0.39
            Case 41
                uc = 0.4
            Case 42
                uc = 0.41
            Case 43
                uc = 0.42
            Case 44
                uc = 0.43
            Case 45
                uc = 0.44
            Case 46
                uc = 0.45
            Case 47
                uc = 0.46
            Case 48
                uc = 0.47
            Case 49
                uc = 0.48
            Case 50
                uc = 0.49
            Case 51
                uc = 0.5
            Case 52
                uc = 0.51
            Case 53
                uc = 0.52
            Case 54
                uc = 0.53
            Case 55
                uc = 0.54
            Case 56
                uc = 0.55
            Case 57
                uc = 0.56
            Case 58
                uc = 0.57
            Case 59
                uc = 0.58
            Case 60
                uc = 0.59
            Case 61
                uc = 0.6
            Case 62
                uc = 0.61
            Case 63
                uc = 0.62
            Case 64
                uc = 0.63
            Case 65
                uc = 0.64
            Case 66
                uc = 0.65
            Case 67
                uc = 0.66
            Case 68
                uc = 0.67
            Case 69
                uc = 0.68
            Case 70
                uc = 0.69
            Case 71
                uc = 0.7
            Case 72
                uc = 0.71
            Case 73
                uc = 0.72
            Case 74
                uc = 0.73
            Case 75
                uc = 0.74
            Case 76
                uc = 0.75
            Case 77
                uc = 0.76
            Case 78
                uc = 0.77
            Case 79
                uc = 0.78
            Case 80
                uc = 0.79
            Case 81
                uc = 0.8
            Case 82
                uc = 0.81
            Case 83
                uc = 0.82
            Case 84
                uc = 0.83
            Case 85
                uc = 0.84
            Case 86
                uc = 0.85
            Case 87
                uc = 0.86
            Case 88
                uc = 0.87
            Case 89
                uc = 0.88
            Case 90
                uc = 0.89
            Case 91
                uc = 0.9
            Case 92
                uc = 0.91
            Case 93
                uc = 0.92
            Case 94
                uc = 0.93
            Case 95
                uc = 0.94
            Case 96
                uc = 0.95
            Case 97
                uc = 0.96
            Case 98
                uc = 0.97
            Case 99
                uc = 0.98
            Case 100
                uc = 0.99
            Case 101
                uc = 1.0
        End Select
        ' Adding 1 to the index makes the first entry count as 1 and the fourth as 4. A value of 4
        ' or more is where the 20 percent reduction in b begins.
        If cboval4.Text = Nothing Then
            MsgBox("First,select the item ")
            Exit Sub
        End If
        uh = cboval4.SelectedIndex + 1
        '-------------------------------------------------------------------------------
        'Select Sag
        '-------------------------------------------------------------------------------
        If cboval5.Text = Nothing Then
            MsgBox("First,select the item ")
            Exit Sub
        End If
        ' uj only sets the sign of the sag term in d. Index 0 adds it, index 1 subtracts it, and
        ' any other index leaves uj at 0, so d falls back to the plain product.
        Vwire = cboval5.SelectedIndex
        Select Case Vwire
            Case 0
                uj = 1
            Case 1
                uj = -1
        End Select
        '-------------------------------------------------------------------------------
        'Input
        '-------------------------------------------------------------------------------
        If txtValues0.Text = Nothing Then
            ' Only txtValues0 is checked because it is the only text box this procedure reads.
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- Sample Works")
            Exit Sub
        Else
            If Not IsNumeric(txtValues0.Text) Then
                MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Sample Works")
                Exit Sub
            End If
        End If
        '*********************************************************************************************
        '<conversion>
        arrtxtValues(0) = ""
        ' All four slots of each shared array are blanked so nothing from an earlier calculation
        ' stays in them. This procedure only refills slot 0 of arrtxtValues.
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

        ' An empty strnum means the typed text is used. Otherwise cnv1 is used if it holds
        ' anything, and the typed text is used if it does not.
        If Len(strnum) = 0 Then
            arrtxtValues(0) = txtValues0.Text
        Else
            If Len(cnv1) <> 0 Then
                arrtxtValues(0) = cnv1
            Else
                arrtxtValues(0) = txtValues0.Text

            End If
        End If
        '</conversion>
        '*********************************************************************************************
        arrFieldValues(1) = ue
        ' ue is written to arrFieldValues(1) and then shown through fun_output_converted(1). Every
        ' later output follows the same pattern of writing a slot and then showing it with the
        ' same slot number.
        txtValOP0.Text = Ans_Format_function(fun_output_converted(1))
        Dim a As Double
        Dim b As Double
        Dim c As Double
        Dim d As Double
        Dim e As Double
        Dim f As Double
        Dim g As Double

        ' d is the base product times (1 + a), where a is the sag uc with the sign uj. For
        ' example, take ue 1620, uh 1 and ub 0.321: the base is about 0.004901. A sag of 0.1 with
        ' uj = 1 gives about 0.005391, and with uj = -1 it gives about 0.004411.
        a = uc * uj
        d = 7.854 * (10 ^ (-7)) * ue * uh * 12 * ub + a * (7.854 * (10 ^ (-7)) * ue * uh * 12 * ub)

        arrFieldValues(2) = d
        txtValOP1.Text = Ans_Format_function(fun_output_converted(2))

        ' b is ue times ul times uh. From uh = 4 upward it is cut by a fifth. For example, ue 1620
        ' and ul 0.008 give 38.88 at uh = 3, while at uh = 4 they give 51.84, reduced to 41.472.
        If uh >= 4 Then
            b = ue * ul * uh
            b = b - (0.2 * b)
        Else
            b = ue * ul * uh
        End If
        arrFieldValues(3) = b
        txtValOP2.Text = Ans_Format_function(fun_output_converted(3))

        ' c is e/f. Here ue and uh appear in both the numerator and the denominator, so they
        ' cancel, leaving ul divided by (7.854e-7 times 12 times ub times uk). Neither the sag
        ' term nor the 20 percent cut affects c. For example, ul 0.008, ub 0.321 and uk 10 give
        ' about 264.4, and a uk of 0 gives Infinity.
        g = 7.854 * (10 ^ (-7)) * ue
        e = ue * ul * uh
        f = g * 12 * uh * ub * uk

        c = e / f
        arrFieldValues(4) = c
        txtValOP3.Text = Ans_Format_function(fun_output_converted(4))

        ' g is reused here. Its earlier value is discarded, and it now holds the first converted
        ' input times d times uk.
        g = CDbl(fun_uval_converted(0)) * d * uk
        arrFieldValues(5) = g
        txtValOP4.Text = Ans_Format_function(fun_output_converted(5))

        ' flgtemp_elect is kept between calls. Answering No sets it to 1, so the hint is skipped
        ' on every later calculation. Answering Yes keeps it at 0, so the question comes back next
        ' time.
        If flgtemp_elect = 0 Then
            msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- Sample Works")
            If msgbox_yn_elect = Windows.Forms.DialogResult.Yes Then
                flgtemp_elect = 0
            ElseIf msgbox_yn_elect = Windows.Forms.DialogResult.No Then
                flgtemp_elect = 1
            End If
        End If
        ' Selecting the second tab is the last step, after every output box has been filled.
        TabControl1.SelectedIndex = 1

    End Sub
#End Region

#Region "4-Wire tension multiple wire contact"
    Public Sub frm4WireTension2_Calc()
        ' Reads the cboval0 value and txtValues0 through txtValues3, and writes three results to
        ' txtValOP0 through txtValOP2. The starting value 0.0 for b is always replaced before it
        ' is used.
        Dim b As Double
        'First Case
        b = 0.0
        Dim ua As Double
        Dim ub As Double
        Dim uc As Double
        Dim ud As Double

        '-------------------------------------------------------------------------------
        'Select Cable Geometry
        '-------------------------------------------------------------------------------
        If cboval0.Text = Nothing Then
            MsgBox("First,select the item ")
            Exit Sub
        End If
        ' As with uk above, b comes from the combo's text through an implicit Double conversion.
        ' Text that cannot be read as a number raises an InvalidCastException rather than a
        ' message.
        b = cboval0.Text
        '-------------------------------------------------------------------------------
        'Input
        '-------------------------------------------------------------------------------
        If txtValues0.Text = Nothing Or txtValues1.Text = Nothing Or txtValues2.Text = Nothing Or txtValues3.Text = Nothing Then
            ' All four boxes must be filled. Or evaluates every operand, which does no harm here
            ' because each one is a plain text test.
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- Sample Works")
            Exit Sub
        Else
            ' Any one non-numeric box stops the calculation before the shared arrays are touched.
            If Not IsNumeric(txtValues0.Text) Or Not IsNumeric(txtValues1.Text) Or _
            Not IsNumeric(txtValues2.Text) Or Not IsNumeric(txtValues3.Text) Then
                MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Sample Works")
                Exit Sub
            End If
        End If
        '*********************************************************************************************
        '<conversion>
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

        ' Each of the four slots independently takes its cnv value when strnum is non-empty and
        ' that cnv value is not empty. Otherwise the slot takes its typed text.
        If Len(strnum) = 0 Then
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
        '</conversion>
        '*********************************************************************************************
        Dim uj As Double
        Dim a As Double
        Dim e As Double
        Dim f As Double
        Dim g As Double
        Dim h As Double
        Dim l As Double
        ' The exponent a is b times the second converted input divided by 57.3. For example, b 0.3
        ' and an input of 90 give uj of about 1.5707 and a of about 0.4712.
        uj = CDbl(fun_uval_converted(1)) / 57.3
        a = b * uj
        ' e is the third converted input divided by 12. An input of 0 makes e zero, which makes f
        ' Infinity, or NaN when the first input is also 0.
        e = CDbl(fun_uval_converted(2)) / 12.0
        ' The first input is scaled by 2.718 raised to a and then added to the fourth input.
        ' Continuing the example with a 0.4712, a first input of 100 becomes about 160.19, and
        ' with a fourth input of 20, g is about 180.19.
        g = CDbl(fun_uval_converted(3)) + (CDbl(fun_uval_converted(0)) * (2.718 ^ a))
        ' f divides that same scaled first input by e and does not add the fourth input. With a
        ' third input of 24, e is 2, so f is about 80.1.
        f = (CDbl(fun_uval_converted(0)) * (2.718 ^ a)) / e
        ' h depends only on e. In the example, e of 2 gives h of 600.
        h = e * 300
        ' This procedure writes its results to slots 4, 5 and 6, and these slots are shown in
        ' output boxes 0 to 2.
        arrFieldValues(4) = g
        txtValOP0.Text = Ans_Format_function(fun_output_converted(4))
        arrFieldValues(5) = f
        txtValOP1.Text = Ans_Format_function(fun_output_converted(5))
        arrFieldValues(6) = h
        txtValOP2.Text = Ans_Format_function(fun_output_converted(6))

        ' Uses the same shared flag as the first procedure, so declining the hint in either
        ' procedure suppresses it in both.
        If flgtemp_elect = 0 Then
            msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- Sample Works")
            If msgbox_yn_elect = Windows.Forms.DialogResult.Yes Then
                flgtemp_elect = 0
            ElseIf msgbox_yn_elect = Windows.Forms.DialogResult.No Then
                flgtemp_elect = 1
            End If
        End If
        TabControl1.SelectedIndex = 1
    End Sub
#End Region


#End Region


End Class

' Reads three drop-down selections and two numeric text boxes on the form, maps each selection
' index to a constant through fixed tables, and computes four results shown in txtValOP0 to
' txtValOP3. The input strings are placed in arrtxtValues before the formula reads
' fun_uval_converted. Each result is stored in arrFieldValues, then passed through
' fun_output_converted and Ans_Format_function for display. flgtemp_elect keeps its value between
' calls so the output hint can be switched off, and the form moves to tab index 1 once the results
' are filled.
Option Strict Off
Option Explicit On

Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

#Region "common elect items declaration"

#End Region



#Region "voltdrop calculation"
    Sub frm4Voltdrop_Calc()
        Dim cbo As String
        Dim strpf As Double
        Dim strPF2 As Double
        Dim strmslk As Double
        Dim strct As Double
        Dim strp As Double
        Dim v As Double

        ' In VB, comparing Text to Nothing also matches an empty string, so a box with no
        ' selection stops the calculation before anything is computed.
        If cboval0.Text = Nothing Then
            MsgBox("First,select the item ")
            Exit Sub
        Else
            ' SelectedIndex is stored as a string in cbo under Option Strict Off and converted
            ' back with CDbl for each comparison; an index outside the listed cases leaves v at 0.
            cbo = cboval0.SelectedIndex
            If CDbl(cbo) = 0 Then
                v = 12.5
            ElseIf CDbl(cbo) = 1 Then
                v = 18
            End If
        End If
        If cboval1.Text = Nothing Then
            MsgBox("First,select the item ")
            Exit Sub
        Else
            ' Each index from 0 to 29 maps to one fixed strmslk value, which later becomes the
            ' divisor in strctt; an unmatched index leaves strmslk at 0.
            cbo = cboval1.SelectedIndex
            If CDbl(cbo) = 0 Then
                strmslk = 1620
            ElseIf CDbl(cbo) = 1 Then
                strmslk = 2580
            ElseIf CDbl(cbo) = 2 Then
                strmslk = 4110
            ElseIf CDbl(cbo) = 3 Then
                strmslk = 6530
            ElseIf CDbl(cbo) = 4 Then
                strmslk = 10380
            ElseIf CDbl(cbo) = 5 Then
                strmslk = 16510
            ElseIf CDbl(cbo) = 6 Then
                strmslk = 26240
            ElseIf CDbl(cbo) = 7 Then
                strmslk = 41740
            ElseIf CDbl(cbo) = 8 Then
                strmslk = 52620
            ElseIf CDbl(cbo) = 9 Then
                strmslk = 66360
            ElseIf CDbl(cbo) = 10 Then
                strmslk = 83690
            ElseIf CDbl(cbo) = 11 Then
                strmslk = 105600
            ElseIf CDbl(cbo) = 12 Then
                strmslk = 133100
            ElseIf CDbl(cbo) = 13 Then
                strmslk = 167800
            ElseIf CDbl(cbo) = 14 Then
                strmslk = 211600
            ElseIf CDbl(cbo) = 15 Then
                strmslk = 250000
            ElseIf CDbl(cbo) = 16 Then
                strmslk = 300000
            ElseIf CDbl(cbo) = 17 Then
                strmslk = 350000
            ElseIf CDbl(cbo) = 18 Then
                strmslk = 400000
            ElseIf CDbl(cbo) = 19 Then
                strmslk = 500000
            ElseIf CDbl(cbo) = 20 Then
                strmslk = 600000
            ElseIf CDbl(cbo) = 21 Then
                strmslk = 700000
            ElseIf CDbl(cbo) = 22 Then
                strmslk = 750000
            ElseIf CDbl(cbo) = 23 Then
                strmslk = 800000
            ElseIf CDbl(cbo) = 24 Then
                strmslk = 900000
            ElseIf CDbl(cbo) = 25 Then
                strmslk = 1000000
            ElseIf CDbl(cbo) = 26 Then
                strmslk = 1250000
            ElseIf CDbl(cbo) = 27 Then
                strmslk = 1500000
            ElseIf CDbl(cbo) = 28 Then
                strmslk = 1750000
            ElseIf CDbl(cbo) = 29 Then
                strmslk = 2000000
            End If
        End If
        If cboval2.Text = Nothing Then
            MsgBox("First,select the item ")
            Exit Sub
        Else
            ' This block and the next read the same combo box, so one selection sets both strpf
            ' and strPF2; for example, index 2 gives strpf 0.866 and strPF2 208.
            cbo = cboval2.SelectedIndex
            If CDbl(cbo) = 0 Then
                strpf = 1
            ElseIf CDbl(cbo) = 1 Then
                strpf = 1
            ElseIf CDbl(cbo) = 2 Then
                strpf = 0.866
            ElseIf CDbl(cbo) = 3 Then
                strpf = 0.5
            ElseIf CDbl(cbo) = 4 Then
                strpf = 1
            ElseIf CDbl(cbo) = 5 Then
                strpf = 0.866
            ElseIf CDbl(cbo) = 6 Then
                strpf = 0.5
            ElseIf CDbl(cbo) = 7 Then
                strpf = 1
            ElseIf CDbl(cbo) = 8 Then
                strpf = 1
            End If

        End If
        If cboval2.Text = Nothing Then
            MsgBox("First,select the item ")
            Exit Sub
        Else
            cbo = cboval2.SelectedIndex
            If CDbl(cbo) = 0 Then
                strPF2 = 120
            ElseIf CDbl(cbo) = 1 Then
                strPF2 = 240
            ElseIf CDbl(cbo) = 2 Then
                strPF2 = 208
            ElseIf CDbl(cbo) = 3 Then
                strPF2 = 120
            ElseIf CDbl(cbo) = 4 Then
                strPF2 = 277
            ElseIf CDbl(cbo) = 5 Then
                strPF2 = 480
            ElseIf CDbl(cbo) = 6 Then
                strPF2 = 277
            ElseIf CDbl(cbo) = 7 Then
                strPF2 = 24
            ElseIf CDbl(cbo) = 8 Then
                strPF2 = 48
            End If
        End If
        ' Both text boxes must be non-empty and numeric before any array is touched; otherwise the
        ' method shows a message and exits with the previous outputs unchanged.
        If txtValues0.Text = Nothing Or txtValues1.Text = Nothing Then
            MsgBox("Please enter a value first", vbCritical, "EngCalc- CYVELOR Tech")
            Exit Sub 'if nothing ,exit
        ElseIf Not IsNumeric(txtValues0.Text) Or Not IsNumeric(txtValues1.Text) Then
            MsgBox("Invalid input", vbCritical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If

        ' Clearing all four slots of the three arrays keeps values from a previous run out of this
        ' one.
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

        ' When registry.strnum is empty, the raw text box values are used; otherwise cnv1 and cnv2
        ' take precedence for each input whenever they are non-empty.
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


        Dim strctt As Double
        ' The factors of 10 cancel, so strctt = 2·v·a·b·strpf / strmslk, where a and b are the
        ' first two converted inputs; for example, v 12.5, a 10, b 20, strpf 1 and strmslk 1620
        ' give 5000 / 1620 ≈ 3.086.
        strctt = (2 * v * fun_uval_converted(0) * fun_uval_converted(1) * strpf * 10) / (strmslk * 10)
        arrFieldValues(2) = strctt
        txtValOP0.Text = Ans_Format_function(fun_output_converted(2))

        ' Continuing the example with strPF2 of 120, strct = 120 − 3.086 ≈ 116.914.
        strct = strPF2 - strctt
        arrFieldValues(3) = strct
        txtValOP1.Text = Ans_Format_function(fun_output_converted(3))

        arrFieldValues(4) = strmslk
        txtValOP2.Text = Ans_Format_function(fun_output_converted(4))

        ' This equals 100·strctt / strPF2; in the example, 3.086·1000 / (120·10) ≈ 2.572.
        strp = (strctt * 1000) / (strPF2 * 10)
        arrFieldValues(5) = strp
        txtValOP3.Text = Ans_Format_function(fun_output_converted(5))

        ' flgtemp_elect persists across calls, and answering No sets it to 1 so the hint is not
        ' shown on later runs.
        If flgtemp_elect = 0 Then
            msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- CYVELOR Tech")
            If msgbox_yn_elect = vbYes Then
                flgtemp_elect = 0
            ElseIf msgbox_yn_elect = vbNo Then
                flgtemp_elect = 1
            End If
        End If
        ' Switches the tab control to its second page so the freshly filled results are visible.
        TabControl1.SelectedIndex = 1

    End Sub
#End Region

  End Class

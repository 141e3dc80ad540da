' Clears the form's text boxes, formats numeric answers for display, and turns menu, combo-box and
' focus events into shared state. funClear picks a clear routine from the numeric formid_elect
' value. The combo handlers copy a selection into a companion combo, txtValues0 and Label1, but
' only for certain form ids. Focus handlers record which input box (txt_input_id 1–4) or output
' box (txt_otput_id 0–6) is active and set tabpage_remain, then open a panel only when
' iputpanel_y_n is 1. Ans_Format_function turns a numeric string into display text according to
' Ans_prefer and DecPoint.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Auto4_clear and Auto5_clear empty the same five boxes, so txtValOP1–3 and txtValuesN0–2 keep
    ''' their text.
    ''' </summary>
    Public Sub Auto4_clear()
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValues3.Text = ""
        txtValOP0.Text = ""
    End Sub
    Public Sub Auto5_clear()
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValues3.Text = ""
        txtValOP0.Text = ""

    End Sub

    Public Sub funClear()
        ' A formid_elect value other than these five matches no branch, and nothing is cleared.
        If formid_elect = 858 Then
            Auto1_clear()
        ElseIf formid_elect = 862 Then
            Auto2_clear()
        ElseIf formid_elect = 860 Then
            Auto3_clear()
        ElseIf formid_elect = 863 Then
            Auto4_clear()
        ElseIf formid_elect = 861 Then
            Auto5_clear()
        End If
    End Sub
    Public Function Ans_Format_function(ByVal str As String) As String
        Dim dErr As Double
        ' CDbl parses with the current culture and throws InvalidCastException on non-numeric
        ' text, so callers must pass a number.
        dErr = CDbl(str)

        Dim nfiA As System.Globalization.NumberFormatInfo
        Dim Formatter As String
        ' The en-US culture with its group separator removed gives "." as the decimal mark and no
        ' thousands commas. For example, with DecPoint 3 the value 1234.5 formats as "1234.500".
        nfiA = New System.Globalization.CultureInfo("en-US", False).NumberFormat
        nfiA.NumberDecimalDigits = DecPoint
        nfiA.NumberGroupSeparator = ""

        Dim DecPoint_old As Integer = DecPoint

        If Ans_prefer = 2 Then

            ' Plain "E" uses six decimals, so 1234.5 becomes "1.234500E+003" whatever DecPoint is.
            Formatter = dErr.ToString("E")

        ElseIf Ans_prefer = 1 Then
            ' CStr only yields an "E" when the Double already converts in exponent form, such as
            ' 1E+20. That value with DecPoint 2 gives "1.00E+020", while ordinary values take the
            ' fixed branch with DecPoint decimals.
            If InStr(CStr(dErr), "E") <> 0 Then
                Formatter = dErr.ToString("E" & DecPoint)

            Else
                Formatter = dErr.ToString("F", nfiA)
            End If
        ElseIf Ans_prefer = 3 Then
            ' Ans_prefer 3 returns the caller's string unchanged, though CDbl has still checked
            ' that it is numeric.
            Formatter = str
        End If

        DecPoint = DecPoint_old

        Return Formatter
    End Function

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Both flags are set before funCalculation runs, so they are in place during that call.
        xxx_tabpage2 = 1
        bool_msg = True
        funCalculation()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' registry.strnum is reset before the boxes are emptied.
        registry.strnum = Nothing
        funClear()
    End Sub

    Private Sub cboval0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval0.SelectedIndexChanged


        ' For form 860 the two combos must list entries in the same order, because the index is
        ' copied straight across and ComboBox1's text is what lands in txtValues0.
        If formid_elect = 860 Then

            ComboBox1.SelectedIndex = cboval0.SelectedIndex
            txtValues0.Text = ComboBox1.Text
        End If

        ' Label1 reads "label = choice" for forms 862, 860, 863 and 861; form 858 leaves it
        ' unchanged.
        If formid_elect = 862 Then
            Label1.Text = lblValues1.Text & " = " & cboval0.Text
        ElseIf formid_elect = 860 Then
            Label1.Text = lblValues1.Text & " = " & cboval0.Text
        ElseIf formid_elect = 863 Then
            Label1.Text = lblValues1.Text & " = " & cboval0.Text
        ElseIf formid_elect = 861 Then
            Label1.Text = lblValues1.Text & " = " & cboval0.Text
        End If

    End Sub

    Private Sub cboval1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval1.SelectedIndexChanged


        ' cboval1 also writes into txtValues0, so for form 860 whichever combo changed last sets
        ' that box.
        If formid_elect = 860 Then

            ComboBox2.SelectedIndex = cboval1.SelectedIndex
            txtValues0.Text = ComboBox2.Text

        End If

        ' Only forms 860 and 861 echo cboval1 into Label1.
        If formid_elect = 860 Then
            Label1.Text = lblValues2.Text & " = " & cboval1.Text
        ElseIf formid_elect = 861 Then
            Label1.Text = lblValues2.Text & " = " & cboval1.Text
        End If

    End Sub

    ''' <summary>
    ''' txt_input_id 1–4 stands for txtValues0–3, and tabpage_remain 0 marks the input side. When
    ''' iputpanel_y_n is 2 or any other value, only the ids change.
    ''' </summary>
    Private Sub txtValues0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.GotFocus
        txt_input_id = 1
        tabpage_remain = 0
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub

    Private Sub txtValues1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.GotFocus
        txt_input_id = 2
        tabpage_remain = 0
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub

    Private Sub txtValues2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.GotFocus
        txt_input_id = 3
        tabpage_remain = 0
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub

    Private Sub txtValues3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.GotFocus
        txt_input_id = 4
        tabpage_remain = 0
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub

    ''' <summary>
    ''' The output boxes share one numbering, 0–3 for txtValOP0–3 and 4–6 for txtValuesN0–2. Each
    ''' sets tabpage_remain to 1 and uses panel_invokepage2 in place of panel_invoke.
    ''' </summary>
    Private Sub txtValOP0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP0.GotFocus
        txt_otput_id = 0
        tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    Private Sub txtValOP1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP1.GotFocus
        txt_otput_id = 1
        tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    Private Sub txtValOP2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP2.GotFocus
        txt_otput_id = 2
        tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    Private Sub txtValOP3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP3.GotFocus
        txt_otput_id = 3
        tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    Private Sub txtValuesN0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValuesN0.GotFocus
        txt_otput_id = 4
        tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub

    Private Sub txtValuesN1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValuesN1.GotFocus
        txt_otput_id = 5
        tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    Private Sub txtValuesN2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValuesN2.GotFocus
        txt_otput_id = 6
        tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub

End Class

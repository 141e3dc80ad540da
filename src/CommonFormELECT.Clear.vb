' Handles the menu, keypad, combo box, scroll and focus events of a form that hosts several
' electrical calculators, and most of these handlers branch on the shared value formid_elect.
' MenuItem1 runs the calculation routine for the current form id. MenuItem3 resets strnum and
' calls the matching clear routine, which blanks only the text boxes that calculator uses. Combo
' box changes echo a "label = choice" line into Label1, the scroll bars slide their panels, and
' toggling the input panel resizes the tab control and scroll bars for a fixed set of screen
' sizes. Focus handlers record which input or output box is active in txt_input_id or txt_otput_id
' and tabpage_remain before optionally invoking the panel helpers.
Imports System.Runtime.InteropServices
Imports Microsoft.WindowsCE.Forms

Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    '//20100811

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Both flags are set before the dispatch, so they change even when formid_elect matches no
        ' branch; in that case no calculation runs.
        bool_msg = True
        xxx_tabpage2 = 1
        ' Each branch calls one calculation routine for a form id; for example, 444 runs
        ' frm4Voltdrop_Calc. Id 456 has a clear routine below but no branch here, so this menu
        ' does nothing else for it.
        If formid_elect = 448 Then
            '3_1_CABLE_TENSION
            frm4CableTension_Calc()
        ElseIf formid_elect = 449 Then
            '3_2_CABLE_TENSION_2
            frm4CableTension2_Calc()
        ElseIf formid_elect = 451 Then
            '3_4_PC_BOARD_ETCH_CALC
            frm4BoardEtch_Calc()
        ElseIf formid_elect = 450 Then
            '3_3_CT_ROLL_ESTIMATOR
            frm4CTRolEstim_Calc()
        ElseIf formid_elect = 444 Then
            '3_5_VOLTAGE_DROP_CALC
            frm4Voltdrop_Calc()
        ElseIf formid_elect = 446 Then
            '3_6_WIRE_TENSION
            frm4WireTension_Calc()
        ElseIf formid_elect = 447 Then
            '3_7_WIRE_TENSION_2
            frm4WireTension2_Calc()
        End If
    End Sub

    '___________________________________________________________________________
    Private Sub cmdNumPad1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each keypad handler passes a single character to NumDisplay. None has a Handles clause,
        ' so each runs only where it is attached with AddHandler.
        NumDisplay("1")
    End Sub
    Private Sub cmdNumPad2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NumDisplay("2")
    End Sub
    Private Sub cmdNumPad3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NumDisplay("3")
    End Sub
    Private Sub cmdNumPad4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NumDisplay("4")
    End Sub
    Private Sub cmdNumPad5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NumDisplay("5")
    End Sub
    Private Sub cmdNumPad6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NumDisplay("6")
    End Sub
    Private Sub cmdNumPad7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NumDisplay("7")
    End Sub
    Private Sub cmdNumPad8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NumDisplay("8")
    End Sub
    Private Sub cmdNumPad9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NumDisplay("9")
    End Sub
    Private Sub cmdNumPad0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NumDisplay("0")
    End Sub
    Private Sub cmdNumPadDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Passes decimalSeparator instead of a fixed dot, so the character typed is whatever that
        ' value holds.
        NumDisplay(decimalSeparator)
    End Sub
    '___________________________________________________________________________
    '___________________________________________________________________________
    Sub frm4BoardEtch_clear()
        ' Each clear routine blanks Label1, lblTitle and only the boxes its calculator uses; any
        ' other box keeps its text. Board etch clears three inputs and four outputs.
        Label1.Text = ""
        lblTitle.Text = ""
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValOP0.Text = ""
        txtValOP1.Text = ""
        txtValOP2.Text = ""
        txtValOP3.Text = ""
    End Sub

    '___________________________________________________________________________
    Sub frm4CableTension_clear()
        ' Cable tension clears one input and six outputs, txtValOP0 through txtValOP5.
        Label1.Text = ""
        lblTitle.Text = ""
        txtValues0.Text = ""
        txtValOP0.Text = ""
        txtValOP1.Text = ""
        txtValOP2.Text = ""
        txtValOP3.Text = ""
        txtValOP4.Text = ""
        txtValOP5.Text = ""
    End Sub
    '___________________________________________________________________________
    Sub frm4CableTension2_clear()
        ' The second cable tension form clears one input and three outputs.
        Label1.Text = ""
        lblTitle.Text = ""
        txtValues0.Text = ""
        txtValOP0.Text = ""
        txtValOP1.Text = ""
        txtValOP2.Text = ""
    End Sub
    '___________________________________________________________________________
    Sub frm4CTRolEstim_clear()
        ' The roll estimator clears two inputs and a single output.
        Label1.Text = ""
        lblTitle.Text = ""
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValOP0.Text = ""
    End Sub
    '___________________________________________________________________________
    Sub frm4RFSigna_clear()
        ' The same set of boxes as the first cable tension clear: one input and six outputs.
        Label1.Text = ""
        lblTitle.Text = ""
        txtValues0.Text = ""
        txtValOP0.Text = ""
        txtValOP1.Text = ""
        txtValOP2.Text = ""
        txtValOP3.Text = ""
        txtValOP4.Text = ""
        txtValOP5.Text = ""
    End Sub
    '___________________________________________________________________________
    Sub frm4Voltdrop_clear()
        ' Voltage drop clears two inputs and four outputs.
        Label1.Text = ""
        lblTitle.Text = ""
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValOP0.Text = ""
        txtValOP1.Text = ""
        txtValOP2.Text = ""
        txtValOP3.Text = ""
    End Sub
    '___________________________________________________________________________
    Sub frm4WireTension_clear()
        ' Wire tension clears one input and five outputs, txtValOP0 through txtValOP4.
        Label1.Text = ""
        lblTitle.Text = ""
        txtValues0.Text = ""
        txtValOP0.Text = ""
        txtValOP1.Text = ""
        txtValOP2.Text = ""
        txtValOP3.Text = ""
        txtValOP4.Text = ""
    End Sub
    '___________________________________________________________________________
    Sub frm4WireTension2_clear()
        ' The second wire tension form clears four inputs and three outputs.
        Label1.Text = ""
        lblTitle.Text = ""
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValues3.Text = ""
        txtValOP0.Text = ""
        txtValOP1.Text = ""
        txtValOP2.Text = ""
    End Sub
    '___________________________________________________________________________
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' Drops the number being built from keypad entry before any fields are blanked. This
        ' happens even for an id with no clear branch, which then only loses strnum.
        strnum = Nothing
        If formid_elect = 448 Then
            '3_1_CABLE_TENSION
            frm4CableTension_clear()
        ElseIf formid_elect = 449 Then
            '3_2_CABLE_TENSION_2
            frm4CableTension2_clear()
        ElseIf formid_elect = 451 Then
            '3_4_PC_BOARD_ETCH_CALC
            frm4BoardEtch_clear()
        ElseIf formid_elect = 450 Then
            '3_3_CT_ROLL_ESTIMATOR
            frm4CTRolEstim_clear()
        ElseIf formid_elect = 456 Then
            'RF_SIGNALS
            frm4RFSigna_clear()
        ElseIf formid_elect = 444 Then
            '3_5_VOLTAGE_DROP_CALC
            frm4Voltdrop_clear()
        ElseIf formid_elect = 446 Then
            '3_6_WIRE_TENSION
            frm4WireTension_clear()
        ElseIf formid_elect = 447 Then
            '3_7_WIRE_TENSION_2
            frm4WireTension2_clear()
        End If
    End Sub

    '___________________________________________________________________________
    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' The panel moves up three pixels per scroll unit; for example, Value 10 sets Top to -30.
        ' The panel's scroll travel in pixels is therefore three times the bar's range.
        Panelscroll1.Top = -1 * (VScrollBar1.Value * 3)
    End Sub
    '___________________________________________________________________________
    Private Sub VScrollBar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar2.ValueChanged
        ' Uses the same three-pixel-per-unit mapping as the first scroll bar, applied to the
        ' second panel.
        Panelscroll2.Top = -1 * (VScrollBar2.Value * 3)
    End Sub
    '___________________________________________________________________________
    Private Sub InputPanel1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputPanel1.EnabledChanged
        ''20091001
        ''20091205  VScrollBar2
        Try
            ' Sizes are set only for the listed form dimensions; at any other size nothing
            ' changes. The empty Catch discards any exception raised while resizing.
            If Me.Height = 268 And Me.Width = 240 Then

                ' Enabled False means the input panel is hidden, so the tab control takes almost
                ' the full height. Showing the panel takes 79 pixels from the tab control and from
                ' both scroll bars (267 to 188, 216 to 137), so the bars stay 51 pixels shorter.
                If InputPanel1.Enabled = False Then
                    TabControl1.Height = 267
                    VScrollBar1.Height = 216
                    VScrollBar2.Height = 216
                Else
                    TabControl1.Height = 188
                    VScrollBar1.Height = 137
                    VScrollBar2.Height = 137
                End If

            ElseIf Me.Height = 188 And Me.Width = 320 Then

                ' For a 320 by 188 form the same 79 pixel reduction applies: 187 to 108 for the
                ' tab control and 136 to 57 for the bars.
                If InputPanel1.Enabled = False Then
                    TabControl1.Height = 187
                    VScrollBar1.Height = 136
                    VScrollBar2.Height = 136
                Else
                    TabControl1.Height = 108
                    VScrollBar1.Height = 57
                    VScrollBar2.Height = 57
                End If

            ElseIf (Me.Height = 240 And Me.Width = 240) Or (Me.Height = 240 And Me.Width = 188) Or _
            (Me.Height = 188 And Me.Width = 240) Or (Me.Height = 214 And Me.Width = 240) Or _
            (Me.Height = 240 And Me.Width = 214) Then

                ' This covers the square and near-square sizes, in either orientation where
                ' listed. The tab control heights match the landscape case, but the bars run one
                ' pixel shorter (135 and 56).
                If InputPanel1.Enabled = False Then
                    TabControl1.Height = 187
                    VScrollBar1.Height = 135
                    VScrollBar2.Height = 135
                Else
                    TabControl1.Height = 108
                    VScrollBar1.Height = 56
                    VScrollBar2.Height = 56
                End If
            End If
        Catch : End Try
    End Sub

    '___________________________________________________________________________
    Private Sub cboval0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval0.SelectedIndexChanged
        ' Label1 shows the caption of the matching input label, " = ", and the chosen text. The
        ' label used depends on the form id: 449 pairs cboval0 with lblValues2 and 447 with
        ' lblValues5, while the others use lblValues1.
        If formid_elect = 448 Then
            Label1.Text = lblValues1.Text & " = " & cboval0.Text

        ElseIf formid_elect = 449 Then
            Label1.Text = lblValues2.Text & " = " & cboval0.Text

        ElseIf formid_elect = 451 Then
            Label1.Text = lblValues1.Text & " = " & cboval0.Text

        ElseIf formid_elect = 450 Then
            Label1.Text = lblValues1.Text & " = " & cboval0.Text

        ElseIf formid_elect = 444 Then
            Label1.Text = lblValues1.Text & " = " & cboval0.Text

        ElseIf formid_elect = 446 Then
            Label1.Text = lblValues1.Text & " = " & cboval0.Text
        ElseIf formid_elect = 447 Then
            Label1.Text = lblValues5.Text & " = " & cboval0.Text
        End If
    End Sub

    ''' <summary>
    ''' There is no branch for 451 or 447, so for those ids this selection leaves Label1 unchanged.
    ''' For 449 the label index again runs one ahead of the combo index.
    ''' </summary>
    Private Sub cboval1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval1.SelectedIndexChanged
        If formid_elect = 448 Then
            Label1.Text = lblValues2.Text & " = " & cboval1.Text

        ElseIf formid_elect = 449 Then
            Label1.Text = lblValues3.Text & " = " & cboval1.Text

        ElseIf formid_elect = 450 Then
            Label1.Text = lblValues2.Text & " = " & cboval1.Text

        ElseIf formid_elect = 444 Then
            Label1.Text = lblValues2.Text & " = " & cboval1.Text

        ElseIf formid_elect = 446 Then
            Label1.Text = lblValues2.Text & " = " & cboval1.Text
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as cboval1: 449 uses lblValues4, the other listed ids lblValues3, and 451 and
    ''' 447 are ignored.
    ''' </summary>
    Private Sub cboval2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval2.SelectedIndexChanged
        If formid_elect = 448 Then
            Label1.Text = lblValues3.Text & " = " & cboval2.Text

        ElseIf formid_elect = 449 Then
            Label1.Text = lblValues4.Text & " = " & cboval2.Text

        ElseIf formid_elect = 450 Then
            Label1.Text = lblValues3.Text & " = " & cboval2.Text

        ElseIf formid_elect = 444 Then
            Label1.Text = lblValues3.Text & " = " & cboval2.Text

        ElseIf formid_elect = 446 Then
            Label1.Text = lblValues3.Text & " = " & cboval2.Text
        End If
    End Sub

    ''' <summary>
    ''' Only ids 448, 450 and 446 react to this box.
    ''' </summary>
    Private Sub cboval3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval3.SelectedIndexChanged
        If formid_elect = 448 Then
            Label1.Text = lblValues4.Text & " = " & cboval3.Text

        ElseIf formid_elect = 450 Then
            Label1.Text = lblValues4.Text & " = " & cboval3.Text

        ElseIf formid_elect = 446 Then
            Label1.Text = lblValues4.Text & " = " & cboval3.Text
        End If
    End Sub

    ''' <summary>
    ''' Only ids 448, 450 and 446 react; each pairs cboval4 with lblValues5.
    ''' </summary>
    Private Sub cboval4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval4.SelectedIndexChanged
        If formid_elect = 448 Then
            Label1.Text = lblValues5.Text & " = " & cboval4.Text

        ElseIf formid_elect = 450 Then
            Label1.Text = lblValues5.Text & " = " & cboval4.Text

        ElseIf formid_elect = 446 Then
            Label1.Text = lblValues5.Text & " = " & cboval4.Text
        End If
    End Sub

    ''' <summary>
    ''' This pairs cboval5 with lblValues7, skipping lblValues6, for ids 448 and 446 only.
    ''' </summary>
    Private Sub cboval5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval5.SelectedIndexChanged
        If formid_elect = 448 Then
            Label1.Text = lblValues7.Text & " = " & cboval5.Text
        ElseIf formid_elect = 446 Then
            Label1.Text = lblValues7.Text & " = " & cboval5.Text
        End If
    End Sub

    ''' <summary>
    ''' Only form 448 uses this box, and it is paired with lblValues8.
    ''' </summary>
    Private Sub cboval6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval6.SelectedIndexChanged
        If formid_elect = 448 Then
            Label1.Text = lblValues8.Text & " = " & cboval6.Text
        End If
    End Sub

    ''' <summary>
    ''' Only form 448 uses this box, and it is paired with lblValues9.
    ''' </summary>
    Private Sub cboval7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval7.SelectedIndexChanged
        If formid_elect = 448 Then
            Label1.Text = lblValues9.Text & " = " & cboval7.Text
        End If
    End Sub
    '___________________________________________________________________________
    Private Sub txtValues0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.GotFocus
        ' Input boxes are numbered 1 to 4 in txt_input_id, and tabpage_remain 0 marks the input
        ' page. Only when iputpanel_y_n is 1 does panel_invoke run; the branch for 2, and any
        ' other value, only records the ids.
        txt_input_id = 1 : tabpage_remain = 0
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    ''' <summary>
    ''' Marks the second input box as active on the input page.
    ''' </summary>
    Private Sub txtValues1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.GotFocus
        txt_input_id = 2 : tabpage_remain = 0
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    ''' <summary>
    ''' Marks the third input box as active on the input page.
    ''' </summary>
    Private Sub txtValues2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.GotFocus
        txt_input_id = 3 : tabpage_remain = 0
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    ''' <summary>
    ''' Marks the fourth input box, the highest input id, as active.
    ''' </summary>
    Private Sub txtValues3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.GotFocus
        txt_input_id = 4 : tabpage_remain = 0
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub

    '___________________________________________________________________________
    '20100802 output
    Private Sub txtValuesN0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValuesN0.GotFocus
        ' The N boxes take output ids 6 to 8, after txtValOP0 to txtValOP5 take 0 to 5. All of
        ' them share txt_otput_id, and tabpage_remain 1 marks the output page.
        txt_otput_id = 6 : tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    ''' <summary>
    ''' Output id 7. The panel is invoked only when iputpanel_y_n is 1.
    ''' </summary>
    Private Sub txtValuesN1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValuesN1.GotFocus
        txt_otput_id = 7 : tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    ''' <summary>
    ''' Output id 8 is the highest value txt_otput_id receives here.
    ''' </summary>
    Private Sub txtValuesN2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValuesN2.GotFocus
        txt_otput_id = 8 : tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub

    ''' <summary>
    ''' Each output box records its id, from 0 to 5, and calls panel_invokepage2 rather than
    ''' panel_invoke. The input id is left as it was.
    ''' </summary>
    Private Sub txtValOP0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP0.GotFocus
        txt_otput_id = 0 : tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    ''' <summary>
    ''' Output id 1, second result box.
    ''' </summary>
    Private Sub txtValOP1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP1.GotFocus
        txt_otput_id = 1 : tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    ''' <summary>
    ''' Output id 2, third result box.
    ''' </summary>
    Private Sub txtValOP2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP2.GotFocus
        txt_otput_id = 2 : tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    ''' <summary>
    ''' Output id 3, fourth result box.
    ''' </summary>
    Private Sub txtValOP3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP3.GotFocus
        txt_otput_id = 3 : tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    ''' <summary>
    ''' Output id 4, fifth result box.
    ''' </summary>
    Private Sub txtValOP4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP4.GotFocus
        txt_otput_id = 4 : tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    ''' <summary>
    ''' Output id 5, the last of the OP boxes.
    ''' </summary>
    Private Sub txtValOP5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP5.GotFocus
        txt_otput_id = 5 : tabpage_remain = 1
        If iputpanel_y_n = 1 Then
            panel_invokepage2()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub

End Class

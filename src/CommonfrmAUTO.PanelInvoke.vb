' Both methods copy the value of one selected entry box into the shared box txtCommon, build a
' heading of the form "caption = value", and then hide TabControl1 to show the title panel and the
' Pnlkeybrdnew panel. panel_invokepage2 picks its source box from txt_otput_id (0 to 6), and
' panel_invoke picks its source box from txt_input_id (1 to 4). formid_elect then decides which
' caption label is paired with that box. The heading goes to tboxtitle and to either lblTitle or
' Label1. Callers must set the selector field and formid_elect before calling, because the methods
' take no arguments and read only these fields and the form's controls.
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The id blocks are separate If statements, but only one can match a given txt_otput_id, so at
    ''' most one block runs. If the id is outside 0 to 6, no text changes at all, yet the panel
    ''' switch at the end still runs.
    ''' </summary>
    Public Sub panel_invokepage2()
        ' Id 0 reads txtValOP0, and all five form ids pair it with lblValO1, so every branch
        ' builds the same text. For example, with lblValO1 holding "X" and txtValOP0 holding "5",
        ' both titles become "X = 5".
        If txt_otput_id = 0 Then
            If Len(txtValOP0.Text) > 0 Then
                ' If formid_elect matches none of these five ids, lblTitle and tboxtitle keep
                ' whatever text they had before, but txtCommon is still set below.
                If formid_elect = 858 Then
                    lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                    tboxtitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                ElseIf formid_elect = 862 Then
                    lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                    tboxtitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                ElseIf formid_elect = 860 Then
                    lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                    tboxtitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                ElseIf formid_elect = 863 Then
                    lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                    tboxtitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                ElseIf formid_elect = 861 Then
                    lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                    tboxtitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                End If
                ' txtCommon receives the bare value without the caption, so the keyboard panel
                ' starts from the box's current contents.
                txtCommon.Text = txtValOP0.Text
            Else
                ' When the source box is empty, the heading ends in " = " with nothing after it,
                ' and txtCommon is cleared rather than left holding a previous value.
                If formid_elect = 858 Then
                    lblTitle.Text = lblValO1.Text & " = "
                    tboxtitle.Text = lblValO1.Text & " = "
                ElseIf formid_elect = 862 Then
                    lblTitle.Text = lblValO1.Text & " = "
                    tboxtitle.Text = lblValO1.Text & " = "
                ElseIf formid_elect = 860 Then
                    lblTitle.Text = lblValO1.Text & " = "
                    tboxtitle.Text = lblValO1.Text & " = "
                ElseIf formid_elect = 863 Then
                    lblTitle.Text = lblValO1.Text & " = "
                    tboxtitle.Text = lblValO1.Text & " = "
                ElseIf formid_elect = 861 Then
                    lblTitle.Text = lblValO1.Text & " = "
                    tboxtitle.Text = lblValO1.Text & " = "
                End If
                txtCommon.Text = ""
            End If
        End If
        ' For id 1 the caption depends on the form: 858 uses lblValO1 and 862 uses lblValO2. The
        ' other form ids leave the titles unchanged.
        If txt_otput_id = 1 Then
            If Len(txtValOP1.Text) > 0 Then
                If formid_elect = 858 Then
                    lblTitle.Text = lblValO1.Text & " = " & txtValOP1.Text
                    tboxtitle.Text = lblValO1.Text & " = " & txtValOP1.Text
                ElseIf formid_elect = 862 Then
                    lblTitle.Text = lblValO2.Text & " = " & txtValOP1.Text
                    tboxtitle.Text = lblValO2.Text & " = " & txtValOP1.Text
                End If
                txtCommon.Text = txtValOP1.Text
            Else
                If formid_elect = 858 Then
                    lblTitle.Text = lblValO1.Text & " = "
                    tboxtitle.Text = lblValO1.Text & " = "
                ElseIf formid_elect = 862 Then
                    lblTitle.Text = lblValO2.Text & " = "
                    tboxtitle.Text = lblValO2.Text & " = "
                End If
                txtCommon.Text = ""
            End If
        End If
        ' Ids 2 and 3 build a heading only for form 858, and both use lblValO2. Two different
        ' source boxes therefore show the same caption.
        If txt_otput_id = 2 Then
            If Len(txtValOP2.Text) > 0 Then
                If formid_elect = 858 Then
                    lblTitle.Text = lblValO2.Text & " = " & txtValOP2.Text
                    tboxtitle.Text = lblValO2.Text & " = " & txtValOP2.Text
                End If
                txtCommon.Text = txtValOP2.Text
            Else
                If formid_elect = 858 Then
                    lblTitle.Text = lblValO2.Text & " = "
                    tboxtitle.Text = lblValO2.Text & " = "
                End If
                txtCommon.Text = ""
            End If
        End If
        If txt_otput_id = 3 Then
            If Len(txtValOP3.Text) > 0 Then
                If formid_elect = 858 Then
                    lblTitle.Text = lblValO2.Text & " = " & txtValOP3.Text
                    tboxtitle.Text = lblValO2.Text & " = " & txtValOP3.Text
                End If
                txtCommon.Text = txtValOP3.Text
            Else
                If formid_elect = 858 Then
                    lblTitle.Text = lblValO2.Text & " = "
                    tboxtitle.Text = lblValO2.Text & " = "
                End If
                txtCommon.Text = ""
            End If
        End If
        '''''''4 area
        If txt_otput_id = 4 Then
            ' Ids 4 to 6 read txtValuesN0 to txtValuesN2, and each is paired with the
            ' next-numbered lblValuesN label (N0 with N1, N1 with N2, N2 with N3). A heading is
            ' built only when formid_elect is 864.
            If Len(txtValuesN0.Text) > 0 Then
                If formid_elect = 864 Then
                    lblTitle.Text = lblValuesN1.Text & " = " & txtValuesN0.Text
                    tboxtitle.Text = lblValuesN1.Text & " = " & txtValuesN0.Text
                End If
                txtCommon.Text = txtValuesN0.Text
            Else
                If formid_elect = 864 Then
                    lblTitle.Text = lblValuesN1.Text & " = "
                    tboxtitle.Text = lblValuesN1.Text & " = "
                End If
                txtCommon.Text = ""
            End If
        End If
        If txt_otput_id = 5 Then
            ' For example, with lblValuesN2 holding "B" and txtValuesN1 empty under form 864, both
            ' titles become "B = " and txtCommon is cleared.
            If Len(txtValuesN1.Text) > 0 Then
                If formid_elect = 864 Then
                    lblTitle.Text = lblValuesN2.Text & " = " & txtValuesN1.Text
                    tboxtitle.Text = lblValuesN2.Text & " = " & txtValuesN1.Text
                End If
                txtCommon.Text = txtValuesN1.Text
            Else
                If formid_elect = 864 Then
                    lblTitle.Text = lblValuesN2.Text & " = "
                    tboxtitle.Text = lblValuesN2.Text & " = "
                End If
                txtCommon.Text = ""
            End If
        End If
        If txt_otput_id = 6 Then
            If Len(txtValuesN2.Text) > 0 Then
                If formid_elect = 864 Then
                    lblTitle.Text = lblValuesN3.Text & " = " & txtValuesN2.Text
                    tboxtitle.Text = lblValuesN3.Text & " = " & txtValuesN2.Text
                End If
                txtCommon.Text = txtValuesN2.Text
            Else
                If formid_elect = 864 Then
                    lblTitle.Text = lblValuesN3.Text & " = "
                    tboxtitle.Text = lblValuesN3.Text & " = "
                End If
                txtCommon.Text = ""
            End If
        End If
        ' The tab view is hidden and the keyboard panel is raised with BringToFront so that it
        ' draws over its sibling controls. It is then placed at the fixed position Left 0, Top 34
        ' in its parent, whatever its earlier location was.
        TabControl1.Visible = False
        pnltitle.Visible = True
        Pnlkeybrdnew.Visible = True
        Pnlkeybrdnew.BringToFront()
        Pnlkeybrdnew.Top = 34
        Pnlkeybrdnew.Left = 0
    End Sub
    ''' <summary>
    ''' panel_invoke follows the same pattern for the txtValues boxes, with the id offset by one (id
    ''' 1 reads txtValues0). It writes the heading to Label1 instead of lblTitle, and it covers form
    ''' 864 alongside the other five ids.
    ''' </summary>
    Public Sub panel_invoke()
        ' For id 1, forms 858 and 864 use lblValues1, forms 862 and 863 use lblValues2, and forms
        ' 860 and 861 use lblValues3. For example, under form 860, with lblValues3 holding "R" and
        ' txtValues0 holding "10", Label1 and tboxtitle both read "R = 10".
        If txt_input_id = 1 Then
            If Len(txtValues0.Text) > 0 Then
                If formid_elect = 858 Then
                    Label1.Text = lblValues1.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues1.Text & " = " & txtValues0.Text
                ElseIf formid_elect = 862 Then
                    Label1.Text = lblValues2.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues2.Text & " = " & txtValues0.Text
                ElseIf formid_elect = 860 Then
                    Label1.Text = lblValues3.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues3.Text & " = " & txtValues0.Text
                ElseIf formid_elect = 863 Then
                    Label1.Text = lblValues2.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues2.Text & " = " & txtValues0.Text
                ElseIf formid_elect = 861 Then
                    Label1.Text = lblValues3.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues3.Text & " = " & txtValues0.Text
                ElseIf formid_elect = 864 Then
                    Label1.Text = lblValues1.Text & " = " & txtValues0.Text
                    tboxtitle.Text = lblValues1.Text & " = " & txtValues0.Text
                End If
                txtCommon.Text = txtValues0.Text
            Else
                ' The empty case mirrors the filled case label for label, so the caption stays the
                ' same whether or not a value is present. Only the text after " = " and the
                ' contents of txtCommon differ.
                If formid_elect = 858 Then
                    Label1.Text = lblValues1.Text & " = "
                    tboxtitle.Text = lblValues1.Text & " = "
                ElseIf formid_elect = 862 Then
                    Label1.Text = lblValues2.Text & " = "
                    tboxtitle.Text = lblValues2.Text & " = "
                ElseIf formid_elect = 860 Then
                    Label1.Text = lblValues3.Text & " = "
                    tboxtitle.Text = lblValues3.Text & " = "
                ElseIf formid_elect = 863 Then
                    Label1.Text = lblValues2.Text & " = "
                    tboxtitle.Text = lblValues2.Text & " = "
                ElseIf formid_elect = 861 Then
                    Label1.Text = lblValues3.Text & " = "
                    tboxtitle.Text = lblValues3.Text & " = "
                ElseIf formid_elect = 864 Then
                    Label1.Text = lblValues1.Text & " = "
                    tboxtitle.Text = lblValues1.Text & " = "
                End If
                txtCommon.Text = ""
            End If
        End If
        ' For id 2, each form uses the label one step further along than for id 1: 858 and 864 use
        ' lblValues2, 862 and 863 use lblValues3, and 860 and 861 use lblValues4.
        If txt_input_id = 2 Then
            If Len(txtValues1.Text) > 0 Then
                If formid_elect = 858 Then
                    Label1.Text = lblValues2.Text & " = " & txtValues1.Text
                    tboxtitle.Text = lblValues2.Text & " = " & txtValues1.Text
                ElseIf formid_elect = 862 Then
                    Label1.Text = lblValues3.Text & " = " & txtValues1.Text
                    tboxtitle.Text = lblValues3.Text & " = " & txtValues1.Text
                ElseIf formid_elect = 860 Then
                    Label1.Text = lblValues4.Text & " = " & txtValues1.Text
                    tboxtitle.Text = lblValues4.Text & " = " & txtValues1.Text
                ElseIf formid_elect = 863 Then
                    Label1.Text = lblValues3.Text & " = " & txtValues1.Text
                    tboxtitle.Text = lblValues3.Text & " = " & txtValues1.Text
                ElseIf formid_elect = 861 Then
                    Label1.Text = lblValues4.Text & " = " & txtValues1.Text
                    tboxtitle.Text = lblValues4.Text & " = " & txtValues1.Text
                ElseIf formid_elect = 864 Then
                    Label1.Text = lblValues2.Text & " = " & txtValues1.Text
                    tboxtitle.Text = lblValues2.Text & " = " & txtValues1.Text
                End If
                txtCommon.Text = txtValues1.Text
            Else
                If formid_elect = 858 Then
                    Label1.Text = lblValues2.Text & " = "
                    tboxtitle.Text = lblValues2.Text & " = "
                ElseIf formid_elect = 862 Then
                    Label1.Text = lblValues3.Text & " = "
                    tboxtitle.Text = lblValues3.Text & " = "
                ElseIf formid_elect = 860 Then
                    Label1.Text = lblValues4.Text & " = "
                    tboxtitle.Text = lblValues4.Text & " = "
                ElseIf formid_elect = 863 Then
                    Label1.Text = lblValues3.Text & " = "
                    tboxtitle.Text = lblValues3.Text & " = "
                ElseIf formid_elect = 861 Then
                    Label1.Text = lblValues4.Text & " = "
                    tboxtitle.Text = lblValues4.Text & " = "
                ElseIf formid_elect = 864 Then
                    Label1.Text = lblValues2.Text & " = "
                    tboxtitle.Text = lblValues2.Text & " = "
                End If
                txtCommon.Text = ""
            End If
        End If
        ' Id 3 has no branch for form 862, so under that form the titles stay as they were while
        ' txtCommon still takes txtValues2. Here 858 and 864 use lblValues3, 863 uses lblValues4,
        ' and 860 and 861 use lblValues5.
        If txt_input_id = 3 Then
            If Len(txtValues2.Text) > 0 Then
                If formid_elect = 858 Then
                    Label1.Text = lblValues3.Text & " = " & txtValues2.Text
                    tboxtitle.Text = lblValues3.Text & " = " & txtValues2.Text
                ElseIf formid_elect = 860 Then
                    Label1.Text = lblValues5.Text & " = " & txtValues2.Text
                    tboxtitle.Text = lblValues5.Text & " = " & txtValues2.Text
                ElseIf formid_elect = 863 Then
                    Label1.Text = lblValues4.Text & " = " & txtValues2.Text
                    tboxtitle.Text = lblValues4.Text & " = " & txtValues2.Text
                ElseIf formid_elect = 861 Then
                    Label1.Text = lblValues5.Text & " = " & txtValues2.Text
                    tboxtitle.Text = lblValues5.Text & " = " & txtValues2.Text
                ElseIf formid_elect = 864 Then
                    Label1.Text = lblValues3.Text & " = " & txtValues2.Text
                    tboxtitle.Text = lblValues3.Text & " = " & txtValues2.Text
                End If
                txtCommon.Text = txtValues2.Text
            Else
                If formid_elect = 858 Then
                    Label1.Text = lblValues3.Text & " = "
                    tboxtitle.Text = lblValues3.Text & " = "
                ElseIf formid_elect = 860 Then
                    Label1.Text = lblValues5.Text & " = "
                    tboxtitle.Text = lblValues5.Text & " = "
                ElseIf formid_elect = 863 Then
                    Label1.Text = lblValues4.Text & " = "
                    tboxtitle.Text = lblValues4.Text & " = "
                ElseIf formid_elect = 861 Then
                    Label1.Text = lblValues5.Text & " = "
                    tboxtitle.Text = lblValues5.Text & " = "
                ElseIf formid_elect = 864 Then
                    Label1.Text = lblValues3.Text & " = "
                    tboxtitle.Text = lblValues3.Text & " = "
                End If
                txtCommon.Text = ""
            End If
        End If
        ' Id 4 builds a heading only for form 863 (lblValues5) and form 861 (lblValues6). Every
        ' other form only copies txtValues3 into txtCommon or clears it.
        If txt_input_id = 4 Then
            If Len(txtValues3.Text) > 0 Then
                If formid_elect = 863 Then
                    Label1.Text = lblValues5.Text & " = " & txtValues3.Text
                    tboxtitle.Text = lblValues5.Text & " = " & txtValues3.Text
                ElseIf formid_elect = 861 Then
                    Label1.Text = lblValues6.Text & " = " & txtValues3.Text
                    tboxtitle.Text = lblValues6.Text & " = " & txtValues3.Text
                End If
                txtCommon.Text = txtValues3.Text
            Else
                If formid_elect = 863 Then
                    Label1.Text = lblValues5.Text & " = "
                    tboxtitle.Text = lblValues5.Text & " = "
                ElseIf formid_elect = 861 Then
                    Label1.Text = lblValues6.Text & " = "
                    tboxtitle.Text = lblValues6.Text & " = "
                End If
                txtCommon.Text = ""
            End If
        End If
        ' This is the same panel switch as at the end of panel_invokepage2. By the time the
        ' keyboard panel appears, txtCommon already holds the selected value or is empty.
        TabControl1.Visible = False
        pnltitle.Visible = True
        Pnlkeybrdnew.Visible = True
        Pnlkeybrdnew.BringToFront()
        Pnlkeybrdnew.Top = 34
        Pnlkeybrdnew.Left = 0
    End Sub
End Class

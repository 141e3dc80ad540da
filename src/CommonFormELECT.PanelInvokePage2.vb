' Prepares a shared entry panel for one input field of the form, chosen by txt_otput_id, with a
' separate If block for each index. The matching block copies that field's text into txtCommon.
' For certain formid_elect values it also writes a caption of the form "label = value" into both
' lblTitle and tboxtitle. It then hides TabControl1 and shows pnltitle and Pnlkeybrdnew in front.
' Both txt_otput_id and formid_elect are fields read from class state, so they must be set before
' panel_invokepage2 is called.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The If blocks below are independent rather than ElseIf, but each compares txt_otput_id to a
    ''' different constant and none changes it, so at most one block runs. For a value outside 0 to
    ''' 8 no block matches: txtCommon, lblTitle and tboxtitle keep whatever they held before. The
    ''' panel switch at the end still happens.
    ''' </summary>
    Public Sub panel_invokepage2()


        ' Index 0 pairs txtValOP0 with lblValO1. Through index 5, index n uses txtValOP(n) with
        ' lblValO(n+1), so the label number is one higher than the text box number.
        If txt_otput_id = 0 Then
            ' Len returns 0 for empty text, so an empty field takes the Else branch. That branch
            ' still writes the label and " = " but no value, and it clears txtCommon.
            If Len(txtValOP0.Text) > 0 Then
                ' Every form id listed in this chain builds the same caption. For example, a label
                ' text of "A" and a field text of "5" give "A = 5" in both lblTitle and tboxtitle.
                ' A form id not in the chain leaves both captions as they were.
                If formid_elect = 448 Then
                    lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                    tboxtitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                ElseIf (formid_elect = 449) Then

                    lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                    tboxtitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                ElseIf (formid_elect = 451) Then

                    lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                    tboxtitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                ElseIf (formid_elect = 450) Then

                    lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                    tboxtitle.Text = lblValO1.Text & " = " & txtValOP0.Text

                ElseIf (formid_elect = 444) Then

                    lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                    tboxtitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                ElseIf formid_elect = 446 Then

                    lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                    tboxtitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                ElseIf formid_elect = 447 Then

                    lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                    tboxtitle.Text = lblValO1.Text & " = " & txtValOP0.Text
                End If

                ' txtCommon receives only the raw field text, not the caption. It is assigned
                ' whatever formid_elect is, unlike the two caption controls.
                txtCommon.Text = txtValOP0.Text
            Else
                ' The empty-field chain mirrors the filled-field chain above with the same form
                ' ids. A form id that sets the caption when the field has text also resets it when
                ' the field is empty.
                If formid_elect = 448 Then

                    lblTitle.Text = lblValO1.Text & " = "
                    tboxtitle.Text = lblValO1.Text & " = "


                ElseIf (formid_elect = 449) Then

                    lblTitle.Text = lblValO1.Text & " = "
                    tboxtitle.Text = lblValO1.Text & " = "

                ElseIf (formid_elect = 451) Then

                    lblTitle.Text = lblValO1.Text & " = "
                    tboxtitle.Text = lblValO1.Text & " = "
                ElseIf (formid_elect = 450) Then

                    lblTitle.Text = lblValO1.Text & " = "
                    tboxtitle.Text = lblValO1.Text & " = "


                ElseIf (formid_elect = 444) Then

                    lblTitle.Text = lblValO1.Text & " = "
                    tboxtitle.Text = lblValO1.Text & " = "
                ElseIf formid_elect = 446 Then


                    lblTitle.Text = lblValO1.Text & " = "
                    tboxtitle.Text = lblValO1.Text & " = "
                ElseIf formid_elect = 447 Then


                    lblTitle.Text = lblValO1.Text & " = "
                    tboxtitle.Text = lblValO1.Text & " = "
                End If

                ' Clearing txtCommon here stops text from a previously edited field from appearing
                ' when an empty field is opened.
                txtCommon.Text = ""
            End If

        End If

        ' Index 1 pairs txtValOP1 with lblValO2. For index 1, form id 450 is not in this chain, so
        ' with that form id only txtCommon changes.
        If txt_otput_id = 1 Then
            If Len(txtValOP1.Text) > 0 Then
                If formid_elect = 448 Then

                    lblTitle.Text = lblValO2.Text & " = " & txtValOP1.Text
                    tboxtitle.Text = lblValO2.Text & " = " & txtValOP1.Text

                ElseIf (formid_elect = 449) Then

                    lblTitle.Text = lblValO2.Text & " = " & txtValOP1.Text
                    tboxtitle.Text = lblValO2.Text & " = " & txtValOP1.Text

                ElseIf (formid_elect = 451) Then

                    lblTitle.Text = lblValO2.Text & " = " & txtValOP1.Text
                    tboxtitle.Text = lblValO2.Text & " = " & txtValOP1.Text

                ElseIf (formid_elect = 444) Then

                    lblTitle.Text = lblValO2.Text & " = " & txtValOP1.Text
                    tboxtitle.Text = lblValO2.Text & " = " & txtValOP1.Text

                ElseIf formid_elect = 446 Then

                    lblTitle.Text = lblValO2.Text & " = " & txtValOP1.Text
                    tboxtitle.Text = lblValO2.Text & " = " & txtValOP1.Text

                ElseIf formid_elect = 447 Then

                    lblTitle.Text = lblValO2.Text & " = " & txtValOP1.Text
                    tboxtitle.Text = lblValO2.Text & " = " & txtValOP1.Text
                End If

                txtCommon.Text = txtValOP1.Text
            Else
                If formid_elect = 448 Then

                    lblTitle.Text = lblValO2.Text & " = "
                    tboxtitle.Text = lblValO2.Text & " = "

                ElseIf (formid_elect = 449) Then

                    lblTitle.Text = lblValO2.Text & " = "
                    tboxtitle.Text = lblValO2.Text & " = "

                ElseIf (formid_elect = 451) Then

                    lblTitle.Text = lblValO2.Text & " = "
                    tboxtitle.Text = lblValO2.Text & " = "

                ElseIf (formid_elect = 444) Then

                    lblTitle.Text = lblValO2.Text & " = "
                    tboxtitle.Text = lblValO2.Text & " = "

                ElseIf formid_elect = 446 Then

                    lblTitle.Text = lblValO2.Text & " = "
                    tboxtitle.Text = lblValO2.Text & " = "

                ElseIf formid_elect = 447 Then

                    lblTitle.Text = lblValO2.Text & " = "
                    tboxtitle.Text = lblValO2.Text & " = "
                End If

                txtCommon.Text = ""
            End If

        End If

        ' Index 2 pairs txtValOP2 with lblValO3 and accepts the same form ids as index 1.
        If txt_otput_id = 2 Then
            If Len(txtValOP2.Text) > 0 Then
                If formid_elect = 448 Then

                    lblTitle.Text = lblValO3.Text & " = " & txtValOP2.Text
                    tboxtitle.Text = lblValO3.Text & " = " & txtValOP2.Text

                ElseIf (formid_elect = 449) Then

                    lblTitle.Text = lblValO3.Text & " = " & txtValOP2.Text
                    tboxtitle.Text = lblValO3.Text & " = " & txtValOP2.Text

                ElseIf (formid_elect = 451) Then

                    lblTitle.Text = lblValO3.Text & " = " & txtValOP2.Text
                    tboxtitle.Text = lblValO3.Text & " = " & txtValOP2.Text

                ElseIf (formid_elect = 444) Then

                    lblTitle.Text = lblValO3.Text & " = " & txtValOP2.Text
                    tboxtitle.Text = lblValO3.Text & " = " & txtValOP2.Text

                ElseIf formid_elect = 446 Then

                    lblTitle.Text = lblValO3.Text & " = " & txtValOP2.Text
                    tboxtitle.Text = lblValO3.Text & " = " & txtValOP2.Text
                ElseIf formid_elect = 447 Then

                    lblTitle.Text = lblValO3.Text & " = " & txtValOP2.Text
                    tboxtitle.Text = lblValO3.Text & " = " & txtValOP2.Text
                End If

                txtCommon.Text = txtValOP2.Text
            Else
                If formid_elect = 448 Then

                    lblTitle.Text = lblValO3.Text & " = "
                    tboxtitle.Text = lblValO3.Text & " = "

                ElseIf (formid_elect = 449) Then

                    lblTitle.Text = lblValO3.Text & " = "
                    tboxtitle.Text = lblValO3.Text & " = "

                ElseIf (formid_elect = 451) Then

                    lblTitle.Text = lblValO3.Text & " = "
                    tboxtitle.Text = lblValO3.Text & " = "

                ElseIf (formid_elect = 444) Then

                    lblTitle.Text = lblValO3.Text & " = "
                    tboxtitle.Text = lblValO3.Text & " = "

                ElseIf formid_elect = 446 Then

                    lblTitle.Text = lblValO3.Text & " = "
                    tboxtitle.Text = lblValO3.Text & " = "
                ElseIf formid_elect = 447 Then

                    lblTitle.Text = lblValO3.Text & " = "
                    tboxtitle.Text = lblValO3.Text & " = "
                End If

                txtCommon.Text = ""
            End If

        End If

        ' Index 3 pairs txtValOP3 with lblValO4. Here only form ids 448, 451, 444 and 446 write a
        ' caption; with any other form id the caption keeps its previous text while txtCommon is
        ' still updated.
        If txt_otput_id = 3 Then
            If Len(txtValOP3.Text) > 0 Then
                If formid_elect = 448 Then

                    lblTitle.Text = lblValO4.Text & " = " & txtValOP3.Text
                    tboxtitle.Text = lblValO4.Text & " = " & txtValOP3.Text

                ElseIf (formid_elect = 451) Then

                    lblTitle.Text = lblValO4.Text & " = " & txtValOP3.Text
                    tboxtitle.Text = lblValO4.Text & " = " & txtValOP3.Text

                ElseIf (formid_elect = 444) Then

                    lblTitle.Text = lblValO4.Text & " = " & txtValOP3.Text
                    tboxtitle.Text = lblValO4.Text & " = " & txtValOP3.Text

                ElseIf formid_elect = 446 Then

                    lblTitle.Text = lblValO4.Text & " = " & txtValOP3.Text
                    tboxtitle.Text = lblValO4.Text & " = " & txtValOP3.Text

                End If

                txtCommon.Text = txtValOP3.Text
            Else
                ' The empty-field chain for index 3 lists the same four form ids as the
                ' filled-field chain.
                If formid_elect = 448 Then

                    lblTitle.Text = lblValO4.Text & " = "
                    tboxtitle.Text = lblValO4.Text & " = "

                ElseIf (formid_elect = 451) Then

                    lblTitle.Text = lblValO4.Text & " = "
                    tboxtitle.Text = lblValO4.Text & " = "

                ElseIf (formid_elect = 444) Then

                    lblTitle.Text = lblValO4.Text & " = "
                    tboxtitle.Text = lblValO4.Text & " = "

                ElseIf formid_elect = 446 Then

                    lblTitle.Text = lblValO4.Text & " = "
                    tboxtitle.Text = lblValO4.Text & " = "

                End If

                txtCommon.Text = ""
            End If

        End If

        ' Index 4 pairs txtValOP4 with lblValO5. Only form ids 448 and 446 write a caption here.
        If txt_otput_id = 4 Then
            If Len(txtValOP4.Text) > 0 Then
                If formid_elect = 448 Then

                    lblTitle.Text = lblValO5.Text & " = " & txtValOP4.Text
                    tboxtitle.Text = lblValO5.Text & " = " & txtValOP4.Text

                ElseIf (formid_elect = 446) Then

                    lblTitle.Text = lblValO5.Text & " = " & txtValOP4.Text
                    tboxtitle.Text = lblValO5.Text & " = " & txtValOP4.Text

                End If

                txtCommon.Text = txtValOP4.Text
            Else
                If formid_elect = 448 Then

                    lblTitle.Text = lblValO5.Text & " = "
                    tboxtitle.Text = lblValO5.Text & " = "

                ElseIf (formid_elect = 446) Then

                    lblTitle.Text = lblValO5.Text & " = "
                    tboxtitle.Text = lblValO5.Text & " = "

                End If

                txtCommon.Text = ""
            End If

        End If

        ' Index 5 pairs txtValOP5 with lblValO6, and only form id 448 writes a caption.
        If txt_otput_id = 5 Then
            If Len(txtValOP5.Text) > 0 Then
                If formid_elect = 448 Then

                    lblTitle.Text = lblValO6.Text & " = " & txtValOP5.Text
                    tboxtitle.Text = lblValO6.Text & " = " & txtValOP5.Text

                End If

                txtCommon.Text = txtValOP5.Text
            Else
                If formid_elect = 448 Then

                    lblTitle.Text = lblValO6.Text & " = "
                    tboxtitle.Text = lblValO6.Text & " = "

                End If

                txtCommon.Text = ""
            End If

        End If

        ' Indexes 6 to 8 switch to the txtValuesN and lblValuesN controls. Index n uses
        ' txtValuesN(n-6) with lblValuesN(n-5); for example, index 7 pairs txtValuesN1 with
        ' lblValuesN2. Only form id 457 writes a caption for these indexes.
        If txt_otput_id = 6 Then
            If Len(txtValuesN0.Text) > 0 Then
                If formid_elect = 457 Then

                    lblTitle.Text = lblValuesN1.Text & " = " & txtValuesN0.Text
                    tboxtitle.Text = lblValuesN1.Text & " = " & txtValuesN0.Text

                End If

                txtCommon.Text = txtValuesN0.Text
            Else
                If formid_elect = 457 Then

                    lblTitle.Text = lblValuesN1.Text & " = "
                    tboxtitle.Text = lblValuesN1.Text & " = "

                End If

                txtCommon.Text = ""
            End If

        End If

        ' Same pattern as index 6, one control further along: txtValuesN1 with lblValuesN2.
        If txt_otput_id = 7 Then
            If Len(txtValuesN1.Text) > 0 Then
                If formid_elect = 457 Then

                    lblTitle.Text = lblValuesN2.Text & " = " & txtValuesN1.Text
                    tboxtitle.Text = lblValuesN2.Text & " = " & txtValuesN1.Text

                End If

                txtCommon.Text = txtValuesN1.Text
            Else
                If formid_elect = 457 Then

                    lblTitle.Text = lblValuesN2.Text & " = "
                    tboxtitle.Text = lblValuesN2.Text & " = "

                End If

                txtCommon.Text = ""
            End If

        End If

        ' Last handled index: txtValuesN2 with lblValuesN3. Any higher value of txt_otput_id falls
        ' through with nothing copied.
        If txt_otput_id = 8 Then
            If Len(txtValuesN2.Text) > 0 Then
                If formid_elect = 457 Then

                    lblTitle.Text = lblValuesN3.Text & " = " & txtValuesN2.Text
                    tboxtitle.Text = lblValuesN3.Text & " = " & txtValuesN2.Text

                End If

                txtCommon.Text = txtValuesN2.Text
            Else
                If formid_elect = 457 Then

                    lblTitle.Text = lblValuesN3.Text & " = "
                    tboxtitle.Text = lblValuesN3.Text & " = "

                End If

                txtCommon.Text = ""
            End If

        End If


        ' The display switch runs after txtCommon and the captions are prepared, whether or not
        ' any index block matched. With TabControl1 hidden, the tab pages cannot show through or
        ' take input while the panel is open.
        TabControl1.Visible = False

        ' pnltitle is made visible so the caption written to lblTitle or tboxtitle above can be
        ' seen alongside the panel.
        pnltitle.Visible = True

        Pnlkeybrdnew.Visible = True
        ' BringToFront raises Pnlkeybrdnew to the top of the z-order among its sibling controls,
        ' so it draws over any overlapping control in the same container.
        Pnlkeybrdnew.BringToFront()
        ' Top and Left are pixel offsets inside the panel's container. The panel's top-left corner
        ' is therefore placed at x 0, y 34 there.
        Pnlkeybrdnew.Top = 34
        Pnlkeybrdnew.Left = 0

    End Sub

End Class

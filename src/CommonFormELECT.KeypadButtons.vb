' Keypad handlers for the form's shared entry box txtCommon. Keys build or change the entry, and
' any OK button copies it into one field picked by the selected tab and txt_input_id or
' txt_otput_id. Cancel and commit both hide the keypad and title panels and show TabControl1
' again. Each change to txtCommon rewrites the part of tboxtitle after its first "=" and mirrors
' the result into a label for that tab.
Option Strict Off
Option Explicit On
Partial Public Class CommonFormELECT
	Inherits System.Windows.Forms.Form

    Private Sub but_ad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ad.Click
        ' The empty check runs first, so IsNumeric is only reached for non-empty text.
        If txtCommon.Text = vbNullString Then
            MsgBox("Please enter a value first", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EngCalc- Sample Labs")
        ElseIf Not IsNumeric(txtCommon.Text) Then
            MsgBox("Invalid input", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EngCalc- Sample Labs")
        Else
            ' Both branches negate, so flap11 only tracks parity. "5" becomes -5 and flap11
            ' becomes 1; a second press gives 5 and flap11 becomes 0. If flap11 holds any other
            ' value, nothing is negated.
            If flap11 = 0 Then
                ' The Double result is turned back into text implicitly, which Option Strict Off
                ' allows.
                txtCommon.Text = -1 * CDbl(txtCommon.Text)
                flap11 = 1
            ElseIf flap11 = 1 Then
                txtCommon.Text = -1 * CDbl(txtCommon.Text)
                flap11 = 0
            End If
        End If


    End Sub
	
    Private Sub but_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_e.Click
        ' The integer and fraction digits are joined with decimalSeparator rather than a fixed
        ' period.
        Call NumDisplay("2" & decimalSeparator & "71828182845904")
    End Sub
	
    Private Sub but_pi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_pi.Click
        Call NumDisplay("3" & decimalSeparator & "141592654")
    End Sub
	
    Private Sub but_bcsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_bcsp.Click
        ' The new text raises TextChanged, which also updates the title.
        txtCommon.Text = MidValBS(txtCommon.Text)
    End Sub
    Private Sub butpot_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butpot_ok.Click


        ' All three OK buttons share this one commit routine.
        Call inputpanel_ok_false()

    End Sub

    Private Sub butlan_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butlan_ok.Click
        Call inputpanel_ok_false()
    End Sub

    Private Sub but_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Call inputpanel_ok_false()
    End Sub

    Public Sub inputpanel_ok_false()
        ' Tab 0 uses ids 1–4 and tab 1 uses ids 0–8. Any other id or tab copies nothing, but the
        ' panels are still hidden below.
        If TabControl1.SelectedIndex = 0 Then
            If txt_input_id = 1 Then
                txtValues0.Text = txtCommon.Text
            ElseIf txt_input_id = 2 Then
                txtValues1.Text = txtCommon.Text
            ElseIf txt_input_id = 3 Then
                txtValues2.Text = txtCommon.Text
            ElseIf txt_input_id = 4 Then
                txtValues3.Text = txtCommon.Text
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If txt_otput_id = 0 Then
                txtValOP0.Text = txtCommon.Text
            ElseIf txt_otput_id = 1 Then
                txtValOP1.Text = txtCommon.Text
            ElseIf txt_otput_id = 2 Then
                txtValOP2.Text = txtCommon.Text
            ElseIf txt_otput_id = 3 Then
                txtValOP3.Text = txtCommon.Text
            ElseIf txt_otput_id = 4 Then
                txtValOP4.Text = txtCommon.Text
            ElseIf txt_otput_id = 5 Then
                txtValOP5.Text = txtCommon.Text
            ElseIf txt_otput_id = 6 Then
                txtValuesN0.Text = txtCommon.Text
            ElseIf txt_otput_id = 7 Then
                txtValuesN1.Text = txtCommon.Text
            ElseIf txt_otput_id = 8 Then
                txtValuesN2.Text = txtCommon.Text
            End If
        End If
        ' These lines run whether or not a field was written.
        Pnlkeybrdnew.Visible = False
        pnltitle.Visible = False
        TabControl1.Visible = True
    End Sub

	''' <summary>
	''' Cancel leaves the target field unchanged, and txtCommon keeps its text.
	''' </summary>
	Private Sub but_c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_c.Click
        Pnlkeybrdnew.Visible = False
        pnltitle.Visible = False
        TabControl1.Visible = True
    End Sub
    Public Sub clear_textboxes()
        If TabControl1.SelectedIndex = 0 Then
            If txt_input_id = 1 Then
                txtValues0.Text = ""
            ElseIf txt_input_id = 2 Then
                txtValues1.Text = ""
            ElseIf txt_input_id = 3 Then
                txtValues2.Text = ""
            ElseIf txt_input_id = 4 Then
                txtValues3.Text = ""
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If txt_otput_id = 0 Then
                txtValOP0.Text = ""
            ElseIf txt_otput_id = 1 Then
                txtValOP1.Text = ""
            ElseIf txt_otput_id = 2 Then
                txtValOP2.Text = ""
            ElseIf txt_otput_id = 3 Then
                txtValOP3.Text = ""
            ElseIf txt_otput_id = 4 Then
                txtValOP4.Text = ""
            ElseIf txt_otput_id = 5 Then
                txtValOP5.Text = ""
            ElseIf txt_otput_id = 6 Then
                txtValuesN0.Text = ""
            ElseIf txt_otput_id = 7 Then
                txtValuesN1.Text = ""
            ElseIf txt_otput_id = 8 Then
                txtValuesN2.Text = ""
            End If
        End If
        ' Clearing txtCommon after the labels raises TextChanged. On tab 0 that writes the
        ' tboxtitle prefix back into Label1.
        Label1.Text = ""
        lblTitle.Text = ""
        txtCommon.Text = ""
    End Sub
	Private Sub but_clr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_clr.Click
        Call clear_textboxes()
        ' These lines clear the labels again, after TextChanged has refilled one of them.
        Label1.Text = ""
        lblTitle.Text = ""
    End Sub
	
    Private Sub txtCommon_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCommon.TextChanged
        If TabControl1.SelectedIndex = 0 Then
            Dim b As String
            ' InStr is 1-based and gives the length, so the "=" is kept. For "V=12", InStr gives
            ' 2, the prefix is "V=", and typing 7 gives "V=7". With no "=", InStr returns 0, so
            ' the title becomes only the entry.
            b = tboxtitle.Text.Substring(0, InStr(tboxtitle.Text, "="))
            tboxtitle.Text = b & txtCommon.Text
            Label1.Text = tboxtitle.Text
        ElseIf TabControl1.SelectedIndex = 1 Then
            Dim g As String
            ' The same rewrite is shown in lblTitle instead of Label1.
            g = tboxtitle.Text.Substring(0, InStr(tboxtitle.Text, "="))
            tboxtitle.Text = g & txtCommon.Text
            lblTitle.Text = tboxtitle.Text
        End If

    End Sub

End Class

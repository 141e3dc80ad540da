' Lets the user edit three display settings: the unit system, the answer format with its decimal
' places, and whether the input panel is on. The choices go into working variables, and the saved
' *_status values stay unchanged until OK is pressed. On load each working value is seeded from
' its saved value, and an unrecognized saved value falls back to metric, normal format or panel
' on. The radio and combo handlers write the working variables as the user clicks. OK copies them
' back to the status values, while Cancel restores only the unit mode.
Partial Public Class frmMainSettings

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' FitScreen runs after InitializeComponent so the controls it is passed already exist.
        FitScreen(Me)

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Combo_dec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_dec.SelectedIndexChanged
        DecPoint = Combo_dec.SelectedItem
    End Sub

    Private Sub radio_sci_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radio_sci.CheckedChanged
        ' Answer format codes are 1 fixed, 2 scientific and 3 normal, matching the branches in the
        ' Load handler.
        Ans_prefer = 2
    End Sub

    Private Sub radio_fix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radio_fix.CheckedChanged
        Ans_prefer = 1
    End Sub

    Private Sub radio_normal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radio_normal.CheckedChanged
        Ans_prefer = 3
    End Sub

    Private Sub radio_metric_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radio_metric.CheckedChanged
        ' Unit codes are 1 metric and 2 US.
        strunitmode = 1
    End Sub

    Private Sub radio_us_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radio_us.CheckedChanged
        strunitmode = 2
    End Sub

    Private Sub Y_iputpanel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Y_iputpanel.CheckedChanged
        ' The input panel code is 1 for Y and 2 for N, as the Load handler reads it.
        iputpanel_y_n = 1
    End Sub

    Private Sub N_iputpanel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N_iputpanel.CheckedChanged
        iputpanel_y_n = 2
    End Sub

    Private Sub frmMainSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Setting Checked to True here also fires that radio's CheckedChanged handler, which
        ' writes the same code the next line assigns.
        If us_met_status = 1 Then
            radio_metric.Checked = True
            radio_us.Checked = False
            strunitmode = us_met_status
        ElseIf us_met_status = 2 Then
            radio_metric.Checked = False
            radio_us.Checked = True
            strunitmode = us_met_status
        Else
            radio_metric.Checked = True
            radio_us.Checked = False
            strunitmode = 1
        End If


        ' DecPoint is restored whatever the format, so OK writes the saved value back unchanged
        ' when the user does not touch the combo.
        DecPoint = DecPoint_status
        If Ans_prefer_status = 3 Then
            radio_normal.Checked = True
            radio_sci.Checked = False
            radio_fix.Checked = False
            Ans_prefer = Ans_prefer_status
        ElseIf Ans_prefer_status = 2 Then
            radio_normal.Checked = False
            radio_sci.Checked = True
            radio_fix.Checked = False
            Ans_prefer = Ans_prefer_status
        ElseIf Ans_prefer_status = 1 Then
            radio_normal.Checked = False
            radio_sci.Checked = False
            radio_fix.Checked = True
            Ans_prefer = Ans_prefer_status
            DecPoint = DecPoint_status
            ' The combo is synced only in fixed mode, and the saved DecPoint is used as an index
            ' into Items, so it must lie within the list's range.
            Combo_dec.SelectedItem = Combo_dec.Items.Item(DecPoint)
        Else
            radio_normal.Checked = True
            radio_sci.Checked = False
            radio_fix.Checked = False
            Ans_prefer = 3
        End If

        If iputpnl_yn_status = 1 Then
            Y_iputpanel.Checked = True
            N_iputpanel.Checked = False
            iputpanel_y_n = iputpnl_yn_status
        ElseIf iputpnl_yn_status = 2 Then
            Y_iputpanel.Checked = False
            N_iputpanel.Checked = True
            iputpanel_y_n = iputpnl_yn_status
        Else
            Y_iputpanel.Checked = True
            N_iputpanel.Checked = False
            iputpanel_y_n = 1
        End If

    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click

        ' Only this handler commits, and the next Load reads these saved values.
        iputpnl_yn_status = iputpanel_y_n
        Ans_prefer_status = Ans_prefer
        DecPoint_status = DecPoint
        us_met_status = strunitmode

        Me.Close()

    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click

        ' The main menu reads strunitmode for the next screen's unit lists, so the unit choice
        ' made here is undone; the screens take the other values from the *_status values.
        strunitmode = us_met_status
        Me.Close()

    End Sub
End Class

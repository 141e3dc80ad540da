' Lays out the calculator form's panels and controls for the current device and orientation, and
' reacts to the function list and to edits of the value box. Each Set_Location routine positions
' one panel and hides the other overlays, so normally only one of them is left showing. Picking a
' function from lstInfo sets Module2.Category, which Set_Location_Stats_Finance later reads to
' decide whether to hide the statistics panel. The menu handlers open separate forms, and
' cmdShift_Click toggles _Shift to redraw the function buttons. In release builds, On Error routes
' runtime errors to local handlers; in debug builds they propagate.
#Region "Imports"
Imports System.IntPtr
Imports Microsoft.WindowsCE.Forms
Imports System.Media
Imports System.Math
#End Region
Partial Public Class MxCalcSE
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies the chosen list entry into txtVal and hides the list. If the entry has a "(", the
    ''' text before the first "(" is taken as the function name, its tip is shown, and
    ''' Module2.Category is set to 4 or 5 for the two listed name groups, or 1 otherwise.
    ''' </summary>
    Private Sub lstInfo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstInfo.SelectedIndexChanged
        '------------------------------------------------------ 
#If Not DEBUG Then
        ' If nothing is selected, SelectedItem is Nothing and ToString throws; in release builds
        ' that error lands on Handler, which only hides the list.
        On Error GoTo Handler
#End If
        '------------------------------------------------------ 
        txtVal.Text = lstInfo.SelectedItem.ToString()
        lstInfo.Visible = False
        If InStr(txtVal.Text, "(") Then
            ' InStr is 1-based while Substring counts from 0, so subtracting 1 gives the number of
            ' characters before "(". For example, "PMT(rate,nper,pv)" gives InStr 4 and
            ' Substring(0, 3) = "PMT", so Category becomes 4.
            str_funcName = txtVal.Text.Substring(0, InStr(txtVal.Text, "(") - 1)
            Show_Tip(str_funcName)
            Select Case str_funcName
                Case "NPER", "RATE", "PV", "PMT", "FV", "PPMT", "SLN", "DDB", "SYD"
                    Module2.Category = 4
                Case "SSD", "SD", "MEAN", "MEDIAN", "SUMX", "SUMX2", "MD", "AVD", "GM", "DSQ", "MAX", "MIN", "N", "nCr", "nPr", "FACT", "N(z)", "z"
                    Module2.Category = 5
                ' Any name not in the two lists, including a name with a typo, falls back to
                ' category 1.
                Case Else
                    Module2.Category = 1
            End Select
        Else
            ' An entry without parentheses is treated as category 1.
            Module2.Category = 1
        End If

        '-----------------------------------------------------
#If Not DEBUG Then
        ' Exit Sub stops the normal path from falling through into Handler.
        Exit Sub
Handler:
        lstInfo.Visible = False
#End If
        '-----------------------------------------------------
    End Sub

    ''' <summary>
    ''' Once the user types next to an "Invalid Input" or "Error" marker, the marker is stripped and
    ''' the rest is kept. "Invalid Input" has 13 characters and "Error" has 5, so the length tests
    ''' only pass when extra text is present. For example, "Invalid Input5" becomes "5". Assigning
    ''' txtVal.Text here raises this event again, but the second pass finds no marker.
    ''' </summary>
    Private Sub txtVal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVal.TextChanged
        If Len(txtVal.Text) > 13 And InStr(1, txtVal.Text, "Invalid Input") <> 0 Then
            txtVal.Text = Trim(Replace(txtVal.Text, "Invalid Input", ""))
            txtinput.Text = txtVal.Text
        End If
        ' And evaluates both operands, so InStr always runs even when the length test fails; this
        ' has no side effect.
        If Len(txtVal.Text) > 5 And InStr(1, txtVal.Text, "Error") <> 0 Then
            txtVal.Text = Trim(Replace(txtVal.Text, "Error", ""))
            txtinput.Text = txtVal.Text
        End If
        ' varvalue follows txtVal on every change, after any marker has been stripped.
        varvalue = txtVal.Text
        ' A bare marker is never stripped by the tests above, so it is mirrored into txtinput
        ' unchanged.
        If txtVal.Text = "Invalid Input" Then txtinput.Text = "Invalid Input"
        If txtVal.Text = "Error" Then txtinput.Text = "Error"

    End Sub

#Region "Set Location "
    ''' <summary>
    ''' Hides every overlay panel and the function list. Panel_Unit is tested for Nothing before
    ''' use, while the other controls are used directly.
    ''' </summary>
    Private Sub Set_Location1()
        'Choose Panel Visible
        Panel3.Visible = False
        If Not Panel_Unit Is Nothing Then Panel_Unit.Visible = False
        Panel4.Visible = False
        PnlStatistics.Visible = False
        PanelInput.Visible = False
        Pnl_Tip.Visible = False
        lstInfo.Visible = False
    End Sub

    ''' <summary>
    ''' Positions Panel4 by device type and bool_Ptrt, and makes cbConstant as tall as the panel.
    ''' Visibility is not changed, and a device type outside the two cases leaves everything in
    ''' place.
    ''' </summary>
    Private Sub Set_location_K()
        Select Case Device_Type
            Case DevicesEnum.PocketPc
                If bool_Ptrt = True Then
                    Panel4.Top = 154
                    Panel4.Left = 4
                    Panel4.Height = 142
                    cbConstant.Height = Panel4.Height
                Else
                    Panel4.Top = 74
                    Panel4.Left = 4
                    Panel4.Height = 128
                    cbConstant.Height = Panel4.Height
                End If
            Case DevicesEnum.Landscape
                Panel4.Top = 144
                Panel4.Left = 4
                Panel4.Height = 86
                cbConstant.Height = Panel4.Height
        End Select
        '-----------------------------------------------------  
    End Sub

    ''' <summary>
    ''' Moves only Panel_Menu. The Handler label is empty, so in release builds an error just ends
    ''' the routine.
    ''' </summary>
    Private Sub Set_Location_Menu()
        '-----------------------------------------------------
#If Not DEBUG Then
        On Error GoTo Handler
#End If
        '-----------------------------------------------------


        Select Case Device_Type
            Case DevicesEnum.PocketPc
                If bool_Ptrt = True Then
                    Panel_Menu.Top = 43
                    Panel_Menu.Left = 5
                Else
                    Panel_Menu.Top = 1
                    Panel_Menu.Left = 2
                End If

            Case DevicesEnum.Landscape
                Panel_Menu.Top = 38
                Panel_Menu.Left = 6

        End Select

#If Not DEBUG Then
        Exit Sub
Handler: ' Error-handling routine.
#End If

    End Sub

    ''' <summary>
    ''' Shows Panel3 and lays out the unit converter. When bool_Ptrt is True, the fields are stacked
    ''' in a 240-wide panel. Otherwise the panel is 320 wide, From and To sit side by side, and
    ''' Panel_Unit is shown to the right.
    ''' </summary>
    Private Sub Set_Location_Convert_I()
#If Not DEBUG Then
        On Error GoTo Handler
#End If

        Select Case Device_Type
            Case DevicesEnum.PocketPc
                If bool_Ptrt = True Then
                    Panel3.Visible = True
                    Panel_Unit.Visible = False
                    Panel3.Top = 0
                    Panel3.Left = 0
                    Panel3.Height = 152
                    Panel3.Width = 240
                    ' lbl_Property and txt_From are moved later in this branch, so these +27
                    ' offsets use their positions from before this call.
                    lst_Prop.Top = lbl_Property.Top + 27
                    lst_Prop.Height = 260
                    lst_Prop.Width = 230
                    lst_From_To.Top = txt_From.Top + 27
                    lst_From_To.Height = 200
                    lst_From_To.Width = 230
                    ' Only Unitbtn indexes 0, 1, 2 and 6 are placed; any other entries keep their
                    ' positions.
                    Unitbtn(0).Top = 2
                    Unitbtn(0).Left = 204
                    Unitbtn(1).Top = 33
                    Unitbtn(1).Left = 204
                    Unitbtn(2).Top = 75
                    Unitbtn(2).Left = 204
                    Unitbtn(6).Top = 117
                    Unitbtn(6).Left = 163
                    lbl_Property.Top = 3
                    lbl_Property.Left = 5
                    lbl_Property.Width = 196
                    lbl_From.Top = 35
                    lbl_From.Left = 5
                    lbl_From.Width = 196
                    lbl_To.Top = 77
                    lbl_To.Left = 5
                    lbl_To.Width = 196
                    txt_From.Top = 52
                    txt_From.Left = 4
                    txt_From.Width = 198
                    txt_To.Top = 94
                    txt_To.Left = 4
                    txt_To.Width = 198
                Else
                    Panel3.Visible = True
                    Panel_Unit.Visible = True
                    Panel3.Top = 0
                    Panel3.Left = 0
                    Panel3.Height = 72
                    Panel3.Width = 320
                    lst_Prop.Top = lbl_Property.Top + 27
                    lst_Prop.Height = 180
                    lst_Prop.Width = 230
                    lst_From_To.Top = txt_From.Top + 27
                    lst_From_To.Height = 130
                    lst_From_To.Width = 230
                    ' Panel_Unit takes the same rectangle that Set_Location_Tip gives Pnl_Tip in
                    ' this orientation. Each routine hides the other panel, so the two never
                    ' overlap on screen.
                    Panel_Unit.Bounds = New System.Drawing.Rectangle(238, 72, 78, 140)
                    ' Copies Panel3's background so the side panel matches it.
                    Panel_Unit.BackColor = Panel3.BackColor
                    Unitbtn(0).Top = 1
                    Unitbtn(0).Left = 209
                    Unitbtn(1).Top = 31
                    Unitbtn(1).Left = 127
                    Unitbtn(2).Top = 31
                    Unitbtn(2).Left = 285
                    Unitbtn(6).Top = 1
                    Unitbtn(6).Left = 245
                    lbl_Property.Top = 2
                    lbl_Property.Left = 5
                    lbl_Property.Width = 201
                    lbl_From.Top = 33
                    lbl_From.Left = 5
                    lbl_From.Width = 120
                    lbl_To.Top = 33
                    lbl_To.Left = 163
                    lbl_To.Width = 120
                    txt_From.Top = 50
                    txt_From.Left = 4
                    txt_From.Width = 122
                    txt_To.Top = 50
                    txt_To.Left = 162
                    txt_To.Width = 122
                End If
            ' Same stacked layout as portrait, but with Panel3 144 high, shorter lists, the width
            ' left unchanged and Panel_Unit hidden.
            Case DevicesEnum.Landscape
                Panel3.Visible = True
                Panel_Unit.Visible = False
                Panel3.Top = 0
                Panel3.Left = 0
                Panel3.Height = 144
                lst_Prop.Top = lbl_Property.Top + 27
                lst_Prop.Height = 200
                lst_Prop.Width = 230
                lst_From_To.Top = txt_From.Top + 27
                lst_From_To.Height = 120
                lst_From_To.Width = 230
                Unitbtn(0).Top = 2
                Unitbtn(0).Left = 204
                Unitbtn(1).Top = 33
                Unitbtn(1).Left = 204
                Unitbtn(2).Top = 75
                Unitbtn(2).Left = 204
                Unitbtn(6).Top = 117
                Unitbtn(6).Left = 163
                lbl_Property.Top = 3
                lbl_Property.Left = 5
                lbl_Property.Width = 196
                lbl_From.Top = 35
                lbl_From.Left = 5
                lbl_From.Width = 196
                lbl_To.Top = 77
                lbl_To.Left = 5
                lbl_To.Width = 196
                txt_From.Top = 52
                txt_From.Left = 4
                txt_From.Width = 198
                txt_To.Top = 94
                txt_To.Left = 4
                txt_To.Width = 198
        End Select
        PnlStatistics.Visible = False
        PanelInput.Visible = False
        Pnl_Tip.Visible = False
        lstInfo.Visible = False
        ' Tipbtn is checked for Nothing, and only buttons 1 and 2 are hidden; Tipbtn(0) keeps its
        ' visibility.
        If Not Tipbtn Is Nothing Then
            Tipbtn(1).Visible = False
            Tipbtn(2).Visible = False
        End If
        ' Paint Data 
        Me.Refresh()


#If Not DEBUG Then
        Exit Sub
' Empty handler: in release builds an error partway through leaves the layout partly applied, and
' Refresh is skipped.
Handler: ' Error-handling routine.
#End If


    End Sub
    ''' <summary>
    ''' The statistics panel is hidden only when Category is 4, as set by a selection in lstInfo.
    ''' For any other category, PnlStatistics keeps its current visibility while the other overlays
    ''' are hidden.
    ''' </summary>
    Private Sub Set_Location_Stats_Finance()

        If Module2.Category = 4 Then PnlStatistics.Visible = False
        PanelInput.Visible = False
        Panel3.Visible = False
        If Not Panel_Unit Is Nothing Then Panel_Unit.Visible = False
        Panel4.Visible = False
        Pnl_Tip.Visible = False
        lstInfo.Visible = False

    End Sub

    ''' <summary>
    ''' Shows Pnl_Tip and positions its person and percent fields. Which Tipbtn entries are visible
    ''' depends on the layout: 0 and 1 in portrait, only 1 in the Pocket PC landscape branch, and 0
    ''' and 2 for the Landscape device type. Unlike the converter routine, this one indexes Tipbtn
    ''' without a Nothing check.
    ''' </summary>
    Private Sub Set_Location_Tip()
        Pnl_Tip.Visible = True
        Select Case Device_Type
            Case DevicesEnum.PocketPc
                If bool_Ptrt = True Then
                    Pnl_Tip.Top = 42
                    Pnl_Tip.Left = 0
                    Pnl_Tip.Height = 82
                    Pnl_Tip.Width = 240
                    txt_Person.Width = 148
                    txt_Person.Top = 18
                    txt_Person.Left = 6
                    txt_Percent.Width = 148
                    txt_Percent.Top = 58
                    txt_Percent.Left = 6
                    lbl_Person.Top = 2
                    lbl_Person.Left = 6
                    lbl_Percent.Top = 42
                    lbl_Percent.Left = 6
                    Tipbtn(0).Visible = True
                    Tipbtn(1).Visible = True
                    Tipbtn(2).Visible = False
                    Tipbtn(0).Top = 14
                    Tipbtn(0).Left = 158
                    Tipbtn(1).Top = 125
                    Tipbtn(1).Left = 51
                    ' BringToFront keeps the visible button above any control it overlaps.
                    Tipbtn(1).BringToFront()
                Else
                    ' Narrow 78-wide panel on the right, so the fields drop their left margin and
                    ' fill the full width.
                    Pnl_Tip.Bounds = New System.Drawing.Rectangle(238, 72, 78, 140)
                    txt_Person.Width = 78
                    txt_Person.Top = 17
                    txt_Person.Left = 0
                    txt_Percent.Width = 78
                    txt_Percent.Top = 58
                    txt_Percent.Left = 0
                    lbl_Person.Top = 2
                    lbl_Person.Left = 0
                    lbl_Percent.Top = 42
                    lbl_Percent.Left = 0
                    Tipbtn(0).Visible = False
                    Tipbtn(1).Visible = True
                    Tipbtn(2).Visible = False
                    Tipbtn(1).Top = 45
                    Tipbtn(1).Left = 51
                    Tipbtn(1).BringToFront()
                End If
            Case DevicesEnum.Landscape

                Pnl_Tip.Top = 42
                Pnl_Tip.Left = 0
                Pnl_Tip.Height = 82
                Pnl_Tip.Width = 240
                txt_Person.Width = 148
                txt_Person.Top = 18
                txt_Person.Left = 6
                txt_Percent.Width = 148
                txt_Percent.Top = 58
                txt_Percent.Left = 6
                lbl_Person.Top = 2
                lbl_Person.Left = 6
                lbl_Percent.Top = 42
                lbl_Percent.Left = 6
                Tipbtn(0).Visible = True
                Tipbtn(1).Visible = False
                Tipbtn(2).Visible = True
                Tipbtn(0).Top = 14
                Tipbtn(0).Left = 158
                Tipbtn(2).Top = 124
                Tipbtn(2).Left = 51
                Tipbtn(2).BringToFront()
        End Select
        ' The other overlays are hidden after the tip panel is laid out, leaving Pnl_Tip as the
        ' only one showing.
        Panel3.Visible = False
        If Not Panel_Unit Is Nothing Then Panel_Unit.Visible = False
        PnlStatistics.Visible = False
        PanelInput.Visible = False
        lstInfo.Visible = False

        Me.Refresh()
    End Sub
#End Region

#Region "Menu "
    ''' <summary>
    ''' Calls Initialize_App.Connect when not yet connected, then opens the Webmoney form without
    ''' blocking. In release builds, any error, including one from Connect, is shown in a message
    ''' box.
    ''' </summary>
    Private Sub mnu_CurrencyConverter_Click()
#If Not DEBUG Then
        On Error GoTo Handler
#End If

        If Not Initialize_App.Connected Then
            Initialize_App.Connect()
        End If

        Dim c As New Webmoney()
        c.Show()


#If Not DEBUG Then
        Exit Sub
Handler: ' Error-handling routine.
        Dim errMsg As String
        errMsg = Err.Message.ToString()
        System.Windows.Forms.MessageBox.Show(errMsg)
#End If
    End Sub

    Private Sub mnu_Preferences_Click()

        ' Show is non-modal and a new instance is created on each call, so repeated clicks open
        ' more windows.
        Dim c As New Preferences()
        c.Show()

    End Sub

    Private Sub mnu_EquationSolver_Click()

        ' Like the preferences handler, each call opens a separate non-modal Equation_Solver form.
        Dim c As New Equation_Solver()
        c.Show()

    End Sub

    Private Sub mnu_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' A new About form is created and shown non-modally on each call.
        Dim about As New frmAbout()
        about.Show()


    End Sub

#End Region

#Region "Settings "
    ''' <summary>
    ''' Toggles _Shift and redraws the function buttons from the same twelve names, passing 406 as
    ''' the second argument when turning shift on and 325 when turning it off. Portrait passes 4, 43
    ''' and landscape passes 240, 49.
    ''' </summary>
    Private Sub cmdShift_Click()
        ' Dim array(11) creates indexes 0 to 11, which gives twelve entries.
        Dim array(11) As String
        array(0) = "SD_SSD"
        array(1) = "MEAN_MEDIAN"
        array(2) = "SUMX_SUMX2"
        array(3) = "AVD_MD"
        array(4) = "DSQ_GM"
        array(5) = "MIN_MAX"
        array(6) = "FACT_N"
        array(7) = "NZ_nCr"
        array(8) = "Z_nPr"
        array(9) = "SHIFT"
        array(10) = "DATA"
        array(11) = "COMMA"

        If _Shift = False Then
            Select Case Device_Type
                Case DevicesEnum.PocketPc
                    If bool_Ptrt = True Then
                        Potrait_Function_Button(2, 406, 38, 26, 4, 43, array)
                    Else
                        LandScape_Function_Button(2, 406, 38, 26, 240, 49, array)
                    End If
                ' No buttons are redrawn for the Landscape device type, but _Shift is still
                ' flipped below.
                Case DevicesEnum.Landscape

            End Select
            _Shift = True
        Else
            Select Case Device_Type
                Case DevicesEnum.PocketPc
                    If bool_Ptrt = True Then
                        Potrait_Function_Button(2, 325, 38, 26, 4, 43, array)
                    Else
                        LandScape_Function_Button(2, 325, 38, 26, 240, 49, array)
                    End If
                Case DevicesEnum.Landscape

            End Select
            _Shift = False
        End If

        ' Repaints the form so the redrawn buttons appear.
        Me.Refresh()
    End Sub

#End Region

End Class

' Turns one number typed into txtValues0 into a set of formatted results, and sets up the form's
' layout, menu and preferences around that calculation. On load, the form runs an initializer
' chosen by formid_elect. It then lays out its controls for a square or non-square screen, copies
' the stored preferences into working globals, and only then lets the Resize handler act. Each
' calculation button validates the input and writes six output boxes through Ans_Format_function,
' which formats them according to Ans_prefer and DecPoint. The flag flgtemp_elect controls whether
' a hint dialog appears after each calculation, and Load clears it again.
Imports System.Globalization

Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
#Region "Common Functions"


    ''' <summary>
    ''' Builds the portrait pick-list panel: the list box fills the top and two picture buttons sit
    ''' side by side underneath, using images 0/1 and 2/3 of ImageList1. The panel and list box
    ''' start hidden, so another routine must show them. New unitok and butcnl buttons are created
    ''' on every call.
    ''' </summary>
    Public Sub Create_InplaceUC_LBox_Pot()
        Panel4lst.BackColor = Color.White
        Panel4lst.Controls.Add(lstbox)
        Panel4lst.Size = New Size(248, 268)
        Panel4lst.Visible = False
        lstbox.Location = New Point(0, 4)
        lstbox.Size = New Size(240, 226)
        lstbox.Visible = False
        unitok = New PictureButton
        unitok.Parent = Panel4lst
        unitok.Bounds = New Rectangle(6, 238, 110, 24)
        unitok.ForeColor = Color.Black
        unitok.BackgroundImage = ImageList1.Images.Item(0)
        unitok.PressedImage = ImageList1.Images.Item(1)
        butcnl = New PictureButton
        butcnl.Parent = Panel4lst
        butcnl.Bounds = New Rectangle(124, 238, 110, 24)
        butcnl.ForeColor = Color.Black
        butcnl.BackgroundImage = ImageList1.Images.Item(2)
        butcnl.PressedImage = ImageList1.Images.Item(3)
        Me.Controls.Add(Panel4lst)
    End Sub
    ''' <summary>
    ''' Only reapplies the portrait sizes to controls that already exist. One of the Create_
    ''' builders must have run first, because unitok and butcnl are only instantiated there.
    ''' </summary>
    Public Sub Create_InplaceUC_LBox_PotR()
        Panel4lst.Size = New Size(248, 268)
        lstbox.Size = New Size(240, 226)
        unitok.Bounds = New Rectangle(6, 238, 110, 24)
        butcnl.Bounds = New Rectangle(124, 238, 110, 24)
        Me.Controls.Add(Panel4lst)
    End Sub
    ''' <summary>
    ''' Landscape version of the builder: a wider, shorter panel with the buttons moved inward.
    ''' Unlike the portrait builder, it does not set lstbox.Location, so the list box keeps whatever
    ''' location it already had.
    ''' </summary>
    Public Sub Create_InplaceUC_LBox_Land()
        Panel4lst.BackColor = Color.White
        Panel4lst.Controls.Add(lstbox)
        Panel4lst.Size = New Size(320, 188)
        Panel4lst.Visible = False
        lstbox.Size = New Size(316, 156)
        lstbox.Visible = False
        unitok = New PictureButton
        unitok.Parent = Panel4lst
        unitok.Bounds = New Rectangle(32, 160, 110, 24)
        unitok.ForeColor = Color.Black
        unitok.BackgroundImage = ImageList1.Images.Item(0)
        unitok.PressedImage = ImageList1.Images.Item(1)
        butcnl = New PictureButton
        butcnl.Parent = Panel4lst
        butcnl.Bounds = New Rectangle(166, 160, 110, 24)
        butcnl.ForeColor = Color.Black
        butcnl.BackgroundImage = ImageList1.Images.Item(2)
        butcnl.PressedImage = ImageList1.Images.Item(3)
        Me.Controls.Add(Panel4lst)
    End Sub
    ''' <summary>
    ''' Landscape counterpart of the resize-only routine, with the same precondition that the
    ''' buttons already exist.
    ''' </summary>
    Public Sub Create_InplaceUC_LBox_LandR()
        Panel4lst.Size = New Size(320, 188)
        lstbox.Size = New Size(316, 156)
        unitok.Bounds = New Rectangle(32, 160, 110, 24)
        butcnl.Bounds = New Rectangle(166, 160, 110, 24)
        Me.Controls.Add(Panel4lst)
    End Sub

    ''' <summary>
    ''' Square-screen builder: the list box takes the full 240-pixel panel width, and the buttons
    ''' sit at x=8 and x=120.
    ''' </summary>
    Public Sub Create_InplaceUC_LBox_Sqr()
        Panel4lst.BackColor = Color.White
        Panel4lst.Controls.Add(lstbox)
        Panel4lst.Size = New Size(240, 188)
        Panel4lst.Visible = False
        lstbox.Size = New Size(240, 156)
        lstbox.Visible = False
        unitok = New PictureButton
        unitok.Parent = Panel4lst
        unitok.Bounds = New Rectangle(8, 160, 110, 24)
        unitok.ForeColor = Color.Black
        unitok.BackgroundImage = ImageList1.Images.Item(0)
        unitok.PressedImage = ImageList1.Images.Item(1)

        butcnl = New PictureButton
        butcnl.Parent = Panel4lst
        butcnl.Bounds = New Rectangle(120, 160, 110, 24)
        butcnl.ForeColor = Color.Black
        butcnl.BackgroundImage = ImageList1.Images.Item(2)
        butcnl.PressedImage = ImageList1.Images.Item(3)
        Me.Controls.Add(Panel4lst)
    End Sub

    ''' <summary>
    ''' Startup sequence: run the per-id initializer, declare controls, lay out for the screen
    ''' shape, fit to screen, allow resizing, then load preferences.
    ''' </summary>
    Private Sub frm4WireTension_Load( _
      ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles MyBase.Load

        GC.Collect()
        registry.strnum = Nothing
        ' An id that is not in this chain runs no initializer, but the rest of the load sequence
        ' still runs.
        If formid_elect = 448 Then
            frm4CableTension_initialization()
        ElseIf formid_elect = 449 Then
            frm4CableTension2_initialization()
        ElseIf formid_elect = 451 Then
            frm4BoardEtch_initialization()
        ElseIf formid_elect = 450 Then
            frm4CTRolEstim_initialization()
        ElseIf formid_elect = 456 Then
            frm4RFSigna_initialization()
        ElseIf formid_elect = 457 Then
            frm4SPResistor_initialization()
        ElseIf formid_elect = 444 Then
            frm4Voltdrop_initialization()
        ElseIf formid_elect = 446 Then
            frm4WireTension_initialization()
        ElseIf formid_elect = 447 Then
            frm4WireTension2_initialization()
        End If
        Controls_declaration()

        ' Any exception from the layout calls is swallowed, so FitScreen and the steps after it
        ' still run.
        Try
            ' The Not(... <= ... AndAlso ... >= ...) test is true exactly when height and width
            ' differ. So any non-square screen gets Device_Type 1, and only an equal-sided screen
            ' reaches the square branch.
            If Not (Screen.PrimaryScreen.Bounds.Height <= Screen.PrimaryScreen.Bounds.Width AndAlso Screen.PrimaryScreen.Bounds.Height >= Screen.PrimaryScreen.Bounds.Width) Then
                Me.WindowState = System.Windows.Forms.FormWindowState.Normal
                Device_Type = 1
                Loadcontrols()
            ElseIf Screen.PrimaryScreen.Bounds.Height = Screen.PrimaryScreen.Bounds.Width Then
                Me.WindowState = System.Windows.Forms.FormWindowState.Normal
                Device_Type = 2
                Loadcontrols_Square()
            End If
        Catch
        End Try
        FitScreen(Me)
        ' Set only after layout, so any Resize events raised during loading return early in
        ' CommonForm_Resize instead of re-laying out a half-built form.
        bool_Intialize = True

        preferencefun()

        ' Clearing this makes the output hint dialog appear again after every fresh load, even if
        ' the user chose No earlier.
        flgtemp_elect = 0
    End Sub

    ''' <summary>
    ''' Adds the four items in this order, so their positions in the menu are fixed here.
    ''' </summary>
    Public Sub Add_menu_items()
        MainMenu1.MenuItems.Add(MenuItem1)
        MainMenu1.MenuItems.Add(MenuItem2)
        MainMenu1.MenuItems.Add(MenuItem3)
        MainMenu1.MenuItems.Add(MenuItem5)
        MenuItem1.Text = "Calc|"
        MenuItem2.Text = "Save|"
        MenuItem3.Text = "Clear|"
        MenuItem5.Text = "Options"
    End Sub

    ''' <summary>
    ''' Copies the stored *_status preferences into the working globals strunitmode, Ans_prefer,
    ''' DecPoint and iputpanel_y_n, mirroring them on a temporary settings form. Any unrecognised
    ''' stored value falls back to metric (1), normal answers (3) and input panel on (1).
    ''' </summary>
    Public Sub preferencefun()
        Dim frmsettings As New frmMainSettings
        If us_met_status = 1 Then
            frmsettings.radio_metric.Checked = True
            frmsettings.radio_us.Checked = False
            strunitmode = us_met_status
        ElseIf us_met_status = 2 Then
            frmsettings.radio_metric.Checked = False
            frmsettings.radio_us.Checked = True
            strunitmode = us_met_status
        Else
            frmsettings.radio_metric.Checked = True
            frmsettings.radio_us.Checked = False
            strunitmode = 1
        End If
        If Ans_prefer_status = 3 Then
            frmsettings.radio_normal.Checked = True
            frmsettings.radio_sci.Checked = False
            frmsettings.radio_fix.Checked = False
            Ans_prefer = Ans_prefer_status
        ElseIf Ans_prefer_status = 2 Then
            frmsettings.radio_normal.Checked = False
            frmsettings.radio_sci.Checked = True
            frmsettings.radio_fix.Checked = False
            Ans_prefer = Ans_prefer_status
        ElseIf Ans_prefer_status = 1 Then
            frmsettings.radio_normal.Checked = False
            frmsettings.radio_sci.Checked = False
            frmsettings.radio_fix.Checked = True
            Ans_prefer = Ans_prefer_status
            DecPoint = DecPoint_status
            ' DecPoint is used directly as an index into Combo_dec.Items, so it has to be within
            ' that list's range.
            frmsettings.Combo_dec.SelectedItem = frmsettings.Combo_dec.Items(DecPoint)
        Else
            frmsettings.radio_normal.Checked = True
            frmsettings.radio_sci.Checked = False
            frmsettings.radio_fix.Checked = False
            Ans_prefer = 3
        End If
        If iputpnl_yn_status = 1 Then
            frmsettings.Y_iputpanel.Checked = True
            frmsettings.N_iputpanel.Checked = False
            iputpanel_y_n = iputpnl_yn_status
        ElseIf iputpnl_yn_status = 2 Then
            frmsettings.Y_iputpanel.Checked = False
            frmsettings.N_iputpanel.Checked = True
            iputpanel_y_n = iputpnl_yn_status
        Else
            frmsettings.Y_iputpanel.Checked = True
            frmsettings.N_iputpanel.Checked = False
            iputpanel_y_n = 1
        End If
        ' The settings form is disposed straight away, so only the global values set above remain
        ' after this call.
        frmsettings.Dispose()
    End Sub

    ''' <summary>
    ''' Re-lays out the form when the screen orientation changes, with several flags that can make
    ''' it return early.
    ''' </summary>
    Private Sub CommonForm_Resize(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' One-shot skip: a pending bool_msg swallows exactly one resize and is cleared.
            If bool_msg Then
                bool_msg = False
                Return
            End If
            ' Does nothing until Load has finished and set bool_Intialize.
            If bool_Intialize = False Then
                Exit Sub
            End If

            If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then
                ' The layout is only rebuilt when bool_LandScape is still False. After that, the
                ' opposite orientation's flag is cleared so that turning back re-triggers a
                ' rebuild.
                If bool_LandScape = False Then
                    ' preventres is another one-shot skip. It cancels one pending rebuild and
                    ' clears itself.
                    If preventres Then
                        preventres = False
                        Return
                    End If
                    pnltitle.Visible = False
                    Pnlkeybrdnew.Visible = False
                    TabControl1.Visible = True
                    LandScape_resize()
                End If
                bool_Potrait = False
            ElseIf Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height Then
                If bool_Potrait = False Then
                    If preventres Then
                        preventres = False
                        Return
                    End If
                    pnltitle.Visible = False
                    Pnlkeybrdnew.Visible = False
                    TabControl1.Visible = True
                    Potrait_resize()
                End If
                bool_LandScape = False

            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Formats a numeric string according to Ans_prefer. With 2 it uses scientific notation with
    ''' the default six decimals, for example 1234.5 becomes 1.234500E+003 in the current culture.
    ''' With 1 it uses fixed point with DecPoint decimals. With 3 it returns the input unchanged.
    ''' Any other value returns Nothing.
    ''' </summary>
    Function Ans_Format_function(ByVal str As String) As String
        Dim dblAns As Double
        Dim strAns As String
        Dim OldDecPnt As Integer
        Dim NumForm As NumberFormatInfo
        ' CDbl throws on text that cannot be read as a number, so callers pass strings already
        ' checked with IsNumeric or numbers.
        dblAns = CDbl(str)
        OldDecPnt = DecPoint
        ' An en-US format with no group separator gives fixed-point output such as 1234.57, with
        ' no thousands separator, when DecPoint is 2.
        NumForm = New CultureInfo("en-US", False).NumberFormat
        NumForm.NumberDecimalDigits = DecPoint
        NumForm.NumberGroupSeparator = ""
        If Ans_prefer = 2 Then
            strAns = dblAns.ToString("E")
        ElseIf Ans_prefer = 1 Then
            ' InStr turns dblAns into its default string. Values that already print in exponent
            ' form, such as 1E+20, stay scientific with DecPoint digits instead of expanding into
            ' a long fixed-point string.
            If InStr(dblAns, "E") <> 0 Then
                strAns = dblAns.ToString("E" & DecPoint)
            Else
                ' With no precision given, "F" takes NumberDecimalDigits (DecPoint), so 3.14159
                ' with DecPoint 2 gives 3.14.
                strAns = dblAns.ToString("F", NumForm)
            End If
        ElseIf Ans_prefer = 3 Then
            strAns = str
        End If
        ' DecPoint is restored from the saved copy before returning, so callers see it unchanged.
        DecPoint = OldDecPnt
        Return strAns
    End Function
#End Region


    ''' <summary>
    ''' Validates txtValues0, then shows the input and five derived values. All of them come from
    ''' (984 / b) * 12 / 39.36, which simplifies to 300 / b.
    ''' </summary>
    Private Sub cmdfull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdfull.Click

        Dim bolw As Double
        Dim b As Double
        If txtValues0.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        If Not IsNumeric(txtValues0.Text) Then


            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If

        ' An input of 0 is refused here, since the divisions below would give infinity rather than
        ' a result.
        b = CDbl(txtValues0.Text)
        If b = 0 Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        ' bolw / 39.36 equals 300 / b. For example, b = 10 gives 1180.8 / 39.36 = 30.
        bolw = (984 / b) * 12
        If txtValues0.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        If Not IsNumeric(txtValues0.Text) Then


            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If

        ' The first output box echoes the input, formatted the same way as the results.
        txtValOP2.Text = Ans_Format_function(txtValues0.Text)
       
        ' Math.Round returns a Double, which is converted to a string for Ans_Format_function. The
        ' outputs show the value rounded to 0 and to 2 decimals, and txtValOP5 shows it unrounded.
        txtValOP0.Text = Ans_Format_function(Math.Round(bolw / 39.36, 0))
        txtValOP1.Text = Ans_Format_function(Math.Round(bolw / 39.36, 2))

        txtValOP3.Text = Ans_Format_function(Math.Round(((984 / b) * 12 / 39.36), 0))
        txtValOP4.Text = Ans_Format_function(Math.Round(((984 / b) * 12 / 39.36), 2))

        txtValOP5.Text = Ans_Format_function(((984 / b) * 12 / 39.36))
        ' The hint is shown only while flgtemp_elect is 0.
        If flgtemp_elect = 0 Then
            msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- Demo Works")
            ' 6 and 7 are the Yes and No results of MsgBox. Answering No sets the flag to 1 and
            ' suppresses the hint until the form loads again.
            If msgbox_yn_elect = 6 Then
                flgtemp_elect = 0

            ElseIf msgbox_yn_elect = 7 Then
                flgtemp_elect = 1

            End If
        End If

        ' Switches to the second tab, where the output boxes are shown.
        TabControl1.SelectedIndex = 1
    End Sub


    ''' <summary>
    ''' Same flow as cmdfull_Click, but with the constant 738 (three quarters of 984) for the last
    ''' three outputs.
    ''' </summary>
    Private Sub cmd34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd34.Click
        Dim bolw As Double
        Dim b As Double
        If txtValues0.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        If Not IsNumeric(txtValues0.Text) Then


            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        b = CDbl(txtValues0.Text)
        If b = 0 Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        bolw = (984 / b) * 12

        If txtValues0.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        If Not IsNumeric(txtValues0.Text) Then


            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If


        txtValOP2.Text = Ans_Format_function(txtValues0.Text)
        ' These two boxes are still taken from bolw, which is based on 984, so they show 300 / b,
        ' not the 738 result.
        txtValOP0.Text = Ans_Format_function(Math.Round(bolw / 39.36, 0))
        txtValOP1.Text = Ans_Format_function(Math.Round(bolw / 39.36, 2))

        ' 738 * 12 / 39.36 = 225, so this gives 225 / b. For example, b = 12 gives 18.75, shown as
        ' 19 and 18.75.
        txtValOP3.Text = Ans_Format_function(Math.Round(((738 / b) * 12 / 39.36), 0))
        txtValOP4.Text = Ans_Format_function(Math.Round(((738 / b) * 12 / 39.36), 2))

        txtValOP5.Text = Ans_Format_function(((738 / b) * 12 / 39.36))

        If flgtemp_elect = 0 Then
            msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- Demo Works")
            If msgbox_yn_elect = 6 Then
                flgtemp_elect = 0

            ElseIf msgbox_yn_elect = 7 Then
                flgtemp_elect = 1

            End If
        End If

        TabControl1.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Same flow, with 615 (five eighths of 984) for the last three outputs. The first two still
    ''' come from the 984-based bolw.
    ''' </summary>
    Private Sub cmd58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd58.Click
        Dim bolw As Double
        Dim b As Double
        If txtValues0.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        If Not IsNumeric(txtValues0.Text) Then


            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        b = CDbl(txtValues0.Text)
        If b = 0 Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        bolw = (984 / b) * 12

        If txtValues0.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        If Not IsNumeric(txtValues0.Text) Then


            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        txtValOP2.Text = Ans_Format_function(txtValues0.Text)
        txtValOP0.Text = Ans_Format_function(Math.Round(bolw / 39.36, 0))
        txtValOP1.Text = Ans_Format_function(Math.Round(bolw / 39.36, 2))
        ' 615 * 12 / 39.36 = 187.5, so the result is 187.5 / b. For example, b = 10 gives 18.75.
        txtValOP3.Text = Ans_Format_function(Math.Round(((615 / b) * 12 / 39.36), 0))
        txtValOP4.Text = Ans_Format_function(Math.Round(((615 / b) * 12 / 39.36), 2))

        txtValOP5.Text = Ans_Format_function(((615 / b) * 12 / 39.36))
        If flgtemp_elect = 0 Then
            msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- Demo Works")
            If msgbox_yn_elect = 6 Then
                flgtemp_elect = 0

            ElseIf msgbox_yn_elect = 7 Then
                flgtemp_elect = 1

            End If
        End If

        TabControl1.SelectedIndex = 1
    End Sub


    ''' <summary>
    ''' Same flow, with 492 (half of 984) for the last three outputs. The first two still come from
    ''' the 984-based bolw.
    ''' </summary>
    Private Sub cmd12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd12.Click
        Dim bolw As Double
        Dim b As Double
        If txtValues0.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        If Not IsNumeric(txtValues0.Text) Then


            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        b = CDbl(txtValues0.Text)
        If b = 0 Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        bolw = (984 / b) * 12
        If txtValues0.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        If Not IsNumeric(txtValues0.Text) Then

            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        txtValOP2.Text = Ans_Format_function(txtValues0.Text)
        txtValOP0.Text = Ans_Format_function(Math.Round(bolw / 39.36, 0))
        txtValOP1.Text = Ans_Format_function(Math.Round(bolw / 39.36, 2))
        ' 492 * 12 / 39.36 = 150, so the result is 150 / b. For example, b = 10 gives 15.
        txtValOP3.Text = Ans_Format_function(Math.Round(((492 / b) * 12 / 39.36), 0))
        txtValOP4.Text = Ans_Format_function(Math.Round(((492 / b) * 12 / 39.36), 2))

        txtValOP5.Text = Ans_Format_function(((492 / b) * 12 / 39.36))

        If flgtemp_elect = 0 Then
            msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- Demo Works")
            If msgbox_yn_elect = 6 Then
                flgtemp_elect = 0
            ElseIf msgbox_yn_elect = 7 Then
                flgtemp_elect = 1

            End If
        End If

        TabControl1.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Same flow, with 246 (a quarter of 984) for the last three outputs. The first two still come
    ''' from the 984-based bolw.
    ''' </summary>
    Private Sub cmd14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd14.Click
        Dim bolw As Double
        Dim b As Double
        If txtValues0.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        If Not IsNumeric(txtValues0.Text) Then


            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        b = CDbl(txtValues0.Text)
        If b = 0 Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        bolw = (984 / b) * 12

        If txtValues0.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        If Not IsNumeric(txtValues0.Text) Then

            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- Demo Works")
            Exit Sub
        End If
        txtValOP2.Text = Ans_Format_function(txtValues0.Text)
        txtValOP0.Text = Ans_Format_function(Math.Round(bolw / 39.36, 0))
        txtValOP1.Text = Ans_Format_function(Math.Round(bolw / 39.36, 2))

        ' 246 * 12 / 39.36 = 75, so the result is 75 / b. For example, b = 12 gives 6.25, shown as
        ' 6 and 6.25.
        txtValOP3.Text = Ans_Format_function(Math.Round(((246 / b) * 12 / 39.36), 0))
        txtValOP4.Text = Ans_Format_function(Math.Round(((246 / b) * 12 / 39.36), 2))

        txtValOP5.Text = Ans_Format_function(((246 / b) * 12 / 39.36))

        If flgtemp_elect = 0 Then
            msgbox_yn_elect = MsgBox("To see the full value please tap on the Output Value.Do you want to see this message again ?", MsgBoxStyle.YesNo, "EngCalc- Demo Works")
            If msgbox_yn_elect = 6 Then
                flgtemp_elect = 0
            ElseIf msgbox_yn_elect = 7 Then
                flgtemp_elect = 1

            End If
        End If
        TabControl1.SelectedIndex = 1
    End Sub

End Class

' Lays out the form for a portrait screen and runs its small workflows: typing a value into a
' shared text box, picking a unit list, setting a yes/no option and saving a text report.
' Potrait_resize sets the positions and parents the panels that the menu and button handlers later
' show and hide. but_uconv_Click copies the text in txtCommon into one of four value boxes, chosen
' by txt_input_id, and formdi then fills lstbox from the embedded units table. MenuItem3_Click
' builds the report lines in MAILARR and opens the save panel. Buttonsave_Click then writes those
' same lines, so the two share MAILARR and tempx and must run in that order.
Option Strict Off
Option Explicit On
Imports System.Drawing.Drawing2D
Imports System.IO
Partial Public Class frm444AUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves each control to its portrait position and size and places it in the panel that holds
    ''' it. The form's own Controls collection receives only the top-level panels, at the end, after
    ''' their children and sizes are set.
    ''' </summary>
    Public Sub Potrait_resize() 'when screen is potrait
        Pnlkeybrdnew.BackColor = Color.FromArgb(82, 118, 135)
        ' txtCommon is placed inside the keyboard panel, so it shows and hides with that panel,
        ' which starts hidden.
        Pnlkeybrdnew.Controls.Add(txtCommon)
        Pnlkeybrdnew.Location = New Point(0, 34)
        Pnlkeybrdnew.Size = New Size(242, 208)
        Pnlkeybrdnew.Visible = False
        txtCommon.Location = New Point(0, 4)
        txtCommon.Multiline = True
        txtCommon.Size = New Size(240, 28)
        txtCommon.Text = ""

        ' Labels form a column at x=2, 122 px wide, and the value boxes sit at x=126. Rows step by
        ' 34 px (68, 102, 136, 170). Each text box is 2 px higher than its label (66 against 68)
        ' so that their text lines up.
        lblvalues1.Location = New Point(2, 68)
        lblvalues1.Size = New Size(122, 20)
        lblvalues2.Location = New Point(2, 102)
        lblvalues2.Size = New Size(122, 20)

        txtValues1.Location = New Point(126, 66)
        txtValues1.Size = New Size(100, 22)

        lblvalues3.Location = New Point(2, 136)
        lblvalues3.Size = New Size(122, 20)
        txtValues3.Location = New Point(126, 134)
        txtValues3.Size = New Size(100, 22)

        lblvalues4.Location = New Point(2, 170)
        lblvalues4.Size = New Size(122, 20)

        txtValues2.Location = New Point(126, 100)
        txtValues2.Size = New Size(100, 22)
        txtValues4.Location = New Point(126, 168)
        txtValues4.Size = New Size(100, 22)
        Label1.ForeColor = Color.Red
        Label1.Location = New Point(2, 38)
        Label1.Size = New Size(224, 20)
        Label1.TextAlign = ContentAlignment.TopCenter

        ' Every value row and pnl_options become children of Panelscroll1, so they move together
        ' when that panel is shifted.
        Panelscroll1.Controls.Add(lblvalues2)
        Panelscroll1.Controls.Add(lblvalues4)
        Panelscroll1.Controls.Add(lblvalues1)
        Panelscroll1.Controls.Add(txtValues4)
        Panelscroll1.Controls.Add(Label1)
        Panelscroll1.Controls.Add(lblvalues3)
        Panelscroll1.Controls.Add(txtValues3)
        Panelscroll1.Controls.Add(txtValues1)
        Panelscroll1.Controls.Add(txtValues2)
        Panelscroll1.Controls.Add(pnl_options)
        Panelscroll1.Location = New Point(0, -2)
        ' And binds tighter than Or, so this reads (374 tall And 240 wide) Or (348 tall And 240
        ' wide). For example, a 240 x 348 form gets the 320-tall panel and a 240 x 268 form gets
        ' 260.
        If Me.Height = 374 And Me.Width = 240 Or (Me.Height = 348 And Me.Width = 240) Then
            Panelscroll1.Size = New Size(228, 320)
        Else
            Panelscroll1.Size = New Size(228, 260)
        End If
        Options_panel_potrait()

        Paneliput.Controls.Add(lblTitle)
        Paneliput.Location = New Point(0, -4)
        Paneliput.Size = New Size(240, 34)

        lblTitle.BackColor = Color.Gainsboro
        lblTitle.Font = New Font("Tahoma", 9.75!, FontStyle.Regular)
        lblTitle.Location = New Point(0, 4)
        ' lblTitle is a text box, and MaxLength limits the title to 30 characters.
        lblTitle.MaxLength = 30
        lblTitle.Multiline = True
        lblTitle.ScrollBars = ScrollBars.Vertical
        lblTitle.Size = New Size(240, 30)
        lblTitle.Text = ""
        lblTitle.TextAlign = HorizontalAlignment.Center


        VScrollBar1.Location = New Point(227, 29)
        VScrollBar1.Maximum = 91
        ' This is the same size test as for Panelscroll1. In the tall case the bar is 320 high,
        ' matching the panel; otherwise it is 239. Keep both tests in step when adding a screen
        ' size.
        If Me.Height = 374 And Me.Width = 240 Or (Me.Height = 348 And Me.Width = 240) Then
            VScrollBar1.Size = New Size(13, 320)
        Else
            VScrollBar1.Size = New Size(13, 239)
        End If
        ' Panelsave is the file-name box used by MenuItem3_Click and Buttonsave_Click, and it
        ' starts hidden. At x=9 and 216 wide it ends at x=225, left of the scroll bar at x=227.
        Panelsave.BackColor = Color.White
        Panelsave.Controls.Add(Panel6)
        Panelsave.Controls.Add(Panel18)
        Panelsave.Controls.Add(Label2)
        Panelsave.Controls.Add(TextBox3)
        Panelsave.Controls.Add(Buttonsave)
        Panelsave.Controls.Add(Buttoncancel)
        Panelsave.Location = New Point(9, 80)
        Panelsave.Size = New Size(216, 122)
        Panelsave.Visible = False

        Panel6.BackColor = Color.Black
        Panel6.Location = New Point(258, 0)
        Panel6.Size = New Size(2, 112)

        Panel18.BackColor = Color.Black
        Panel18.Location = New Point(0, 2)
        Panel18.Size = New Size(1, 102)

        Label2.Font = New Font("Tahoma", 12.0!, FontStyle.Regular)
        Label2.ForeColor = Color.Black
        Label2.Location = New Point(8, 6)
        Label2.Size = New Size(200, 22)
        Label2.Text = "File Name :"

        TextBox3.Location = New Point(8, 36)
        TextBox3.Size = New Size(200, 22)
        TextBox3.Text = ""

        Buttonsave.Font = New Font("Tahoma", 9.0!, FontStyle.Bold)
        Buttonsave.Location = New Point(32, 78)
        Buttonsave.Size = New Size(70, 20)
        Buttonsave.Text = "Save"

        Buttoncancel.Font = New Font("Tahoma", 9.0!, FontStyle.Bold)
        Buttoncancel.Location = New Point(112, 78)
        Buttoncancel.Size = New Size(70, 20)
        Buttoncancel.Text = "Cancel"

        ' lstbox is 226 tall, which leaves room below it for unitok and butcnl side by side at
        ' y=238.
        Panel4.Size = New Size(248, 268)
        lstbox.Size = New Size(240, 226)
        unitok.Bounds = New Rectangle(6, 238, 110, 24)
        butcnl.Bounds = New Rectangle(124, 238, 110, 24)
        Potraitresize_Panelnokey()
        ' The top-level panels are attached to the form only here, once their children are in
        ' place.
        Me.Controls.Add(Pnlkeybrdnew)
        Me.Controls.Add(VScrollBar1)
        Me.Controls.Add(Paneliput)
        Me.Controls.Add(Panelscroll1)
        Me.Controls.Add(Panelsave)
        Me.Controls.Add(Panel4)
        Me.Menu = MainMenu1
        Me.MinimizeBox = False
    End Sub
    ''' <summary>
    ''' Gathers the report text into MAILARR and opens the save panel, offering the calculator name
    ''' as the file name. Nothing is written to disk until Buttonsave_Click runs.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim strPathId As String = "EngCalc." & gp_nm & ".txt"
        Dim id_calcnm As String
        Dim fileReader1 As System.IO.StreamReader
        Dim thisAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        ' Each line of the embedded resource is split on '@', and the third field is compared with
        ' CalculatorNm. Every line read needs at least three fields, because there is no Try here
        ' to catch a short one.
        fileReader1 = New System.IO.StreamReader(thisAssembly.GetManifestResourceStream(strPathId))
        Dim Line As String
        Line = fileReader1.ReadLine
        ' ReadLine returns Nothing at the end of the stream, and VB compares Nothing equal to "",
        ' so the loop stops at the end or at the first blank line.
        While Line <> ""
            Dim TargetCalculator As String
            Dim Calculators() As String
            TargetCalculator = Line
            Calculators = TargetCalculator.Split("@")
            ' If no line matches, id_calcnm stays Nothing, which joins as empty text. Both the
            ' report header and the suggested name then start empty.
            If Calculators(2) = CalculatorNm Then
                id_calcnm = Calculators(2)
            End If
            Line = fileReader1.ReadLine
        End While
        fileReader1.Close()
        ' ReDim with upper bound 9 gives ten elements, 0 to 9, and Buttonsave_Click writes exactly
        ' elements 0 to tempx.
        tempx = 9
        ReDim MAILARR(tempx)
        ' Hour, Minute and Second are not zero-padded, so 9:05:07 appears as 9:5:7.
        MAILARR(0) = id_calcnm & vbCrLf & "Date:" & Today.Date & "      Time:" & Hour(TimeOfDay) & ":" & Minute(TimeOfDay) & ":" & Second(TimeOfDay) & vbCrLf
        MAILARR(1) = vbCr
        ' staticname sets how many label = value pairs go in: four for 865 and 809, three for 810.
        ' Elements not filled stay Nothing and are saved as empty lines: element 9 always, 7 and 8
        ' for 810, and 2 to 9 for any other value.
        Select Case staticname
            Case 865
                MAILARR(2) = lblvalues1.Text & " = " & txtValues1.Text & vbCrLf
                MAILARR(3) = vbCr
                MAILARR(4) = lblvalues2.Text & " = " & txtValues2.Text & vbCrLf
                MAILARR(5) = vbCr
                MAILARR(6) = lblvalues3.Text & " = " & txtValues3.Text & vbCrLf
                MAILARR(7) = vbCr
                MAILARR(8) = lblvalues4.Text & " = " & txtValues4.Text & vbCrLf
            Case 809
                MAILARR(2) = lblvalues1.Text & " = " & txtValues1.Text & vbCrLf
                MAILARR(3) = vbCr
                MAILARR(4) = lblvalues2.Text & " = " & txtValues2.Text & vbCrLf
                MAILARR(5) = vbCr
                MAILARR(6) = lblvalues3.Text & " = " & txtValues3.Text & vbCrLf
                MAILARR(7) = vbCr
                MAILARR(8) = lblvalues4.Text & " = " & txtValues4.Text & vbCrLf
            Case 810
                MAILARR(2) = lblvalues1.Text & " = " & txtValues1.Text & vbCrLf
                MAILARR(3) = vbCr
                MAILARR(4) = lblvalues2.Text & " = " & txtValues2.Text & vbCrLf
                MAILARR(5) = vbCr
                MAILARR(6) = lblvalues3.Text & " = " & txtValues3.Text & vbCrLf
        End Select

        Dim fn As Object
        fn = id_calcnm
        ' The panel is raised before it is shown, so it appears above the other panels on the
        ' form.
        Panelsave.BringToFront()
        TextBox3.Text = fn
        Panelsave.Visible = True
    End Sub
    Private Sub Buttoncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttoncancel.Click
        Panelsave.Visible = False
    End Sub
    ''' <summary>
    ''' The writer opens in append mode, so saving twice under one name adds a second report after
    ''' the first instead of replacing it.
    ''' </summary>
    Private Sub Buttonsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonsave.Click
        Dim fn As Object
        fn = TextBox3.Text
        Dim FWriter As System.IO.StreamWriter = Nothing
        Try
            ' The path is the typed name under \My Documents\ plus ".txt". Any exception while
            ' opening it, such as from characters a path cannot hold, is reported as an invalid
            ' name, and nothing is written.
            FWriter = New System.IO.StreamWriter("\My Documents\" & fn & ".txt", True)
        Catch
            MsgBox("Invalid File Name", MsgBoxStyle.Critical, "EngCalc- Northwind Labs")
            Exit Sub
        End Try
        ' Writes one line per element from 0 to tempx, and elements that are Nothing become empty
        ' lines.
        For i = 0 To tempx
            FWriter.WriteLine(MAILARR(i))
        Next
        Panelsave.Visible = False
        MsgBox("File Saved As \My Documents\" + fn + ".txt", MsgBoxStyle.Information, "EngCalc- Northwind Labs")
        FWriter.Close()
    End Sub
    ''' <summary>
    ''' Draws a 2-pixel black frame as two nested rectangles sized to the panel for each listed form
    ''' size; other sizes get no frame. For example, at 240 x 268 the panel is 216 x 122, and a
    ''' rectangle of width 215 covers pixels 0 to 215, the last column.
    ''' </summary>
    Private Sub Panelsave_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Panelsave.Paint
        Dim myPen As Pen = New Pen(System.Drawing.Color.Black)
        Dim formGraphics As Graphics
        formGraphics = e.Graphics
        Try
            If Me.Height = 268 And Me.Width = 240 Then
                formGraphics.DrawRectangle(myPen, 0, 0, 215, 121)
                formGraphics.DrawRectangle(myPen, 1, 1, 213, 119)
            ElseIf Me.Height = 188 And Me.Width = 320 Then
                formGraphics.DrawRectangle(myPen, 0, 0, 259, 109)
                formGraphics.DrawRectangle(myPen, 1, 1, 257, 107)
            ElseIf Me.Height = 240 And Me.Width = 240 Or (Me.Height = 240 And Me.Width = 188) Or (Me.Height = 188 And Me.Width = 240) Or (Me.Height = 214 And Me.Width = 240) Or (Me.Height = 240 And Me.Width = 214) Then
                formGraphics.DrawRectangle(myPen, 0, 0, 201, 85)
                formGraphics.DrawRectangle(myPen, 1, 1, 199, 83)
            End If
            myPen.Dispose()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Shows the options panel with the radio buttons set from the committed iputpnl_yn_status: 1
    ''' checks option_y and 2 checks option_n. Any other value checks option_y and stages 1.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        pnl_options.BringToFront()
        pnl_options.Visible = True

        If iputpnl_yn_status = 1 Then
            option_y.Checked = True
            option_n.Checked = False
            ' This assignment comes after the Checked changes because the CheckedChanged handlers
            ' also write iputpanel_y_n as the boxes change. It makes the staged value equal to the
            ' committed one.
            iputpanel_y_n = iputpnl_yn_status
        ElseIf iputpnl_yn_status = 2 Then
            option_y.Checked = False
            option_n.Checked = True
            iputpanel_y_n = iputpnl_yn_status
        Else
            option_y.Checked = True
            option_n.Checked = False
            iputpanel_y_n = 1
        End If
    End Sub
    ''' <summary>
    ''' Draws the same frame as Panelsave_Paint with the same size table, so a new screen size must
    ''' be added to both.
    ''' </summary>
    Private Sub pnl_options_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pnl_options.Paint
        Dim myPen As Pen = New Pen(System.Drawing.Color.Black)
        Dim formGraphics As Graphics
        formGraphics = e.Graphics
        Try
            If Me.Height = 268 And Me.Width = 240 Then
                formGraphics.DrawRectangle(myPen, 0, 0, 215, 121)
                formGraphics.DrawRectangle(myPen, 1, 1, 213, 119)
            ElseIf Me.Height = 188 And Me.Width = 320 Then
                formGraphics.DrawRectangle(myPen, 0, 0, 259, 109)
                formGraphics.DrawRectangle(myPen, 1, 1, 257, 107)
            ElseIf Me.Height = 240 And Me.Width = 240 Or (Me.Height = 240 And Me.Width = 188) Or (Me.Height = 188 And Me.Width = 240) Or (Me.Height = 214 And Me.Width = 240) Or (Me.Height = 240 And Me.Width = 214) Then
                formGraphics.DrawRectangle(myPen, 0, 0, 201, 85)
                formGraphics.DrawRectangle(myPen, 1, 1, 199, 83)
            End If
            myPen.Dispose()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' OK commits the staged choice. Cancel only hides the panel; its leftover staged value is
    ''' replaced the next time MenuItem5_Click opens it.
    ''' </summary>
    Private Sub OptionOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionOK.Click
        iputpnl_yn_status = iputpanel_y_n
        pnl_options.Visible = False
    End Sub

    Private Sub OptionCan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCan.Click
        pnl_options.Visible = False
    End Sub
    ''' <summary>
    ''' Each handler stages its fixed value whenever its button's state changes, whether the button
    ''' becomes checked or unchecked.
    ''' </summary>
    Private Sub option_y_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles option_y.CheckedChanged
        iputpanel_y_n = 1
    End Sub
    Private Sub option_n_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles option_n.CheckedChanged
        iputpanel_y_n = 2
    End Sub
    ''' <summary>
    ''' txt_input_id 1 to 4 chooses which value box receives the text from txtCommon; any other
    ''' value does nothing. Empty text shows "Blank Input", text such as "abc" shows "Invalid Input"
    ''' and "12.5" passes. Rejected text still stays in the box.
    ''' </summary>
    Private Sub but_uconv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_uconv.Click
        If txt_input_id = 1 Then
            txtValues1.Text = txtCommon.Text
            If Len(txtValues1.Text) = 0 Then
                MsgBox("Blank Input", MsgBoxStyle.Critical, "EngCalc- Northwind Labs")
                Exit Sub
            End If
            If (IsNumeric(txtValues1.Text) = False) Then
                MsgBox("Invalid Input", MsgBoxStyle.Critical, "EngCalc- Northwind Labs")
                Exit Sub
            End If
            ' On success, formdi gets the box's 0-based index, num its 1-based number, strnum the
            ' 0-based index and txt1 to txt4 the text.
            strnum = 0
            formdi(0)
            num = 1
            txt1 = txtValues1.Text
        ElseIf txt_input_id = 2 Then
            txtValues2.Text = txtCommon.Text
            If Len(txtValues2.Text) = 0 Then
                MsgBox("Blank Input", MsgBoxStyle.Critical, "EngCalc- Northwind Labs")
                Exit Sub
            End If
            If (IsNumeric(txtValues2.Text) = False) Then
                MsgBox("Invalid Input", MsgBoxStyle.Critical, "EngCalc- Northwind Labs")
                Exit Sub
            End If
            formdi(1)
            num = 2
            txt2 = txtValues2.Text
            strnum = 1
        ElseIf txt_input_id = 3 Then
            txtValues3.Text = txtCommon.Text
            If Len(txtValues3.Text) = 0 Then
                MsgBox("Blank Input", MsgBoxStyle.Critical, "EngCalc- Northwind Labs")
                Exit Sub
            End If
            If (IsNumeric(txtValues3.Text) = False) Then
                MsgBox("Invalid Input", MsgBoxStyle.Critical, "EngCalc- Northwind Labs")
                Exit Sub
            End If
            formdi(2)
            num = 3
            strnum = 2
            txt3 = txtValues3.Text
        ElseIf txt_input_id = 4 Then
            txtValues4.Text = txtCommon.Text
            If Len(txtValues4.Text) = 0 Then
                MsgBox("Blank Input", MsgBoxStyle.Critical, "EngCalc- Northwind Labs")
                Exit Sub
            End If
            If (IsNumeric(txtValues4.Text) = False) Then
                MsgBox("Invalid Input", MsgBoxStyle.Critical, "EngCalc- Northwind Labs")
                Exit Sub
            End If
            formdi(3)
            num = 4
            strnum = 3
            txt4 = txtValues4.Text
        End If

    End Sub
    ''' <summary>
    ''' The parameter num hides the class-level num set by but_uconv_Click, so arrUnitId(num) uses
    ''' the argument. The method fills lstbox with the unit names that match the chosen box's base
    ''' unit, then shows Panel4.
    ''' </summary>
    Public Sub formdi(ByVal num As Integer)
        ' The empty Catch means any failure, such as a missing resource, a short row or an index
        ' past the list, ends the method silently with the later steps undone.
        Try
            ' strunitmode 2 selects id_us; 1 and any other value fall back to id_metric.
            If strunitmode = 1 Then
                strUnitsCSV = id_metric
            ElseIf strunitmode = 2 Then
                strUnitsCSV = id_us
            Else
                strUnitsCSV = id_metric
            End If
            arrUnitId = strUnitsCSV.Split(",")
            ' Takes the entry at position num in the comma list. For example, the list "5,9999,7"
            ' with num 1 gives "9999", which stops with the base-unit message before lstbox
            ' changes.
            strfirmdi = arrUnitId(num)
            If strfirmdi = "9999" Then
                MsgBox("Base unit does not exist")
                Exit Sub
            End If
            Dim strPath1 As String = "EngCalc.tbUnits.txt"
            Dim thisAssembly As System.Reflection.Assembly = _
           System.Reflection.Assembly.GetExecutingAssembly()
            Dim String1 As String
            Dim Columns() As String
            Dim fileReader1 As System.IO.StreamReader
            ' In the first pass, column 0 holds the unit id and column 3 the value copied to
            ' strprop. The first matching row wins; if none matches, strprop keeps its earlier
            ' value.
            fileReader1 = New System.IO.StreamReader(thisAssembly.GetManifestResourceStream(strPath1))
            String1 = fileReader1.ReadLine
            While String1 <> ""
                Dim TargetAddressToMatch As String
                TargetAddressToMatch = String1
                Columns = TargetAddressToMatch.Split(",")
                If Columns(0) = strfirmdi Then
                    strprop = Columns(3)
                    Exit While
                End If
                String1 = fileReader1.ReadLine
            End While
            fileReader1.Close()
            ' The second pass reopens the same resource and compares column 3 with sidval, the
            ' value SID returns for strprop.
            sidval = SID(strprop)
            Dim fileReader2 As System.IO.StreamReader
            fileReader2 = New System.IO.StreamReader(thisAssembly.GetManifestResourceStream(strPath1))
            Dim String2 As String
            Dim srch() As String
            String2 = fileReader2.ReadLine
            While String2 <> ""
                Dim row As String
                row = String2
                srch = row.Split(",")
                ' Each row whose column 3 equals sidval adds its column 1 to lstbox, in file
                ' order. lstbox is not cleared in this method.
                If srch(3) = sidval Then
                    lstbox.Items.Add(srch(1))
                End If
                String2 = fileReader2.ReadLine
            End While
            fileReader2.Close()
            ' Hides the keyboard panel and raises Panel4 before showing it, so the unit list
            ' appears on top.
            Pnlkeybrdnew.Visible = False
            Panel4.BringToFront()
            Panel4.Visible = True
            lstbox.Visible = True
            unitok.Visible = True
            butcnl.Visible = True
            ' Clears entries 0 to 15. A list with fewer than 16 entries raises an out-of-range
            ' error, which the Catch absorbs after the panel is already shown.
            For z = 0 To 15
                arrUnitId(z) = Nothing
            Next

        Catch
        End Try

    End Sub

End Class

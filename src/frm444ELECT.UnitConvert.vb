' Lets the user pick a unit for one of four numeric inputs and shows the converted value in a
' message box. The convert button checks the chosen input, stores its text and slot, and calls
' formdi. formdi fills a list box with every unit line whose fourth field matches sidval, which
' comes from that slot's base unit. The OK button looks up the picked unit and the base unit in
' the same embedded comma-separated table, and then the strnum_* routines convert and report.
' State passes between the handlers only through form fields such as strnum, strfirmdi, sidval, a,
' d and f, so formdi must run before unitok_Click.
Imports System.Reflection
Imports System.IO
Partial Public Class frm444ELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the unit picker for slot num (0 to 3). The base-unit id comes from entry num of the
    ''' metric or US comma list, and its line in the resource gives field 3. SID turns that field
    ''' into sidval, and every line whose field 3 equals sidval adds its field 1 to lstbox. An index
    ''' past the list's end or a missing resource raises, and the empty Catch then ends the method
    ''' with the picker still hidden.
    ''' </summary>
    Sub formdi(ByVal num As Integer)
        Try
            Dim asm As Assembly
            Dim asm1 As Stream

            ' strunitmode 1, and any value other than 2, both use the metric list.
            If strunitmode = 1 Then
                strUnitsCSV = id_metric
            ElseIf strunitmode = 2 Then
                strUnitsCSV = id_us
            Else ' Default
                strUnitsCSV = id_metric
            End If

            ' Entry num of the chosen list is the base-unit id for that slot, so num 2 takes the
            ' third comma field.
            arrUnitId = strUnitsCSV.Split(",")
            strfirmdi = arrUnitId(num)

            ' The value "9999" marks a slot with no base unit, so the method shows a message and
            ' no picker.
            If strfirmdi = "9999" Then
                MsgBox("Base unit does not exist")
                Exit Sub
            End If

            Dim fileName As String = "EngCalc.tbUnits.txt"
            asm = Assembly.GetExecutingAssembly
            asm1 = asm.GetManifestResourceStream(fileName)
            Dim rd1 As New StreamReader(asm1)
            Dim strBuff1 As String
            Dim strHold1() As String

            ' A second reader on the same resource, so the later full scan starts from the top
            ' after rd1 has stopped partway.
            Dim rd As StreamReader = New StreamReader(asm.GetManifestResourceStream(fileName))

            Dim strBuff As String
            Dim strHold() As String

            strBuff1 = rd1.ReadLine
            ' ReadLine returns Nothing at end of stream, and VB compares Nothing as an empty
            ' string, so each loop ends at the first blank line or at the end. If no line matches
            ' strfirmdi, strprop keeps its earlier value.
            Do While strBuff1 <> ""
                strHold1 = strBuff1.Split(",")
                If strHold1(0) = strfirmdi Then
                    strprop = strHold1(3)
                    Exit Do
                End If
                strBuff1 = rd1.ReadLine
            Loop
            rd1.Close()

            ' The result of SID on the base line's field 3 is the key that every line's field 3 is
            ' compared with, both below and in unitok_Click.
            sidval = SID(strprop)

            ' Items are appended, not replaced; lstbox is emptied only by unitok_Click's Finally
            ' and by butcnl_Click.
            strBuff = rd.ReadLine
            Do While strBuff <> ""
                strHold = strBuff.Split(",")
                If (strHold(3) = sidval) Then
                    lstbox.Items.Add(strHold(1))
                End If
                strBuff = rd.ReadLine
            Loop
            rd.Close()
            ' Swaps the keyboard panel for the picker panel with the list and the OK and cancel
            ' buttons.
            Pnlkeybrdnew.Visible = False
            Panel4.BringToFront()
            Panel4.Visible() = True
            lstbox.Visible() = True
            unitok.Visible = True
            butcnl.Visible = True
            ' Clears the first 16 entries of arrUnitId. A list with fewer than 16 entries raises
            ' here, after the picker is already visible, and the Catch absorbs it.
            For z = 0 To 15
                arrUnitId(z) = Nothing
            Next z

        Catch

        End Try


    End Sub

    ''' <summary>
    ''' Copies the shared entry box into the input slot chosen by txt_input_id (1 to 4), rejects
    ''' blank or non-numeric text, then opens the picker. Any other txt_input_id does nothing.
    ''' </summary>
    Private Sub but_uconv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_uconv.Click

        If txt_input_id = 1 Then
            txtValues1.Text = txtCommon.Text
            If Len(txtValues1.Text) = 0 Then
                MsgBox("Blank Input", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If

            If IsNumeric(txtValues1.Text) <> True Then
                MsgBox("Invalid Input", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If
            ' strnum is the zero-based slot (0 for input 1), and unitok_Click and the strnum_*
            ' routines read it to pick the label and value. txt1 to txt4 keep the text to convert.
            ' Setting strnum before or after formdi makes no difference, since formdi does not
            ' read it.
            strnum = 0
            formdi(0)
            num = 1
            txt1 = txtValues1.Text
        ElseIf txt_input_id = 2 Then
            txtValues2.Text = txtCommon.Text
            If Len(txtValues2.Text) = 0 Then
                MsgBox("Blank Input", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If

            If IsNumeric(txtValues2.Text) <> True Then
                MsgBox("Invalid Input", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If
            formdi(1)
            num = 2
            txt2 = txtValues2.Text
            strnum = 1
        ElseIf txt_input_id = 3 Then
            txtValues3.Text = txtCommon.Text
            If Len(txtValues3.Text) = 0 Then
                MsgBox("Blank Input", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If

            If IsNumeric(txtValues3.Text) <> True Then
                MsgBox("Invalid Input", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If
            formdi(2)
            num = 3
            strnum = 2
            txt3 = txtValues3.Text
        ElseIf txt_input_id = 4 Then
            txtValues4.Text = txtCommon.Text
            If Len(txtValues4.Text) = 0 Then
                MsgBox("Blank Input", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If

            If IsNumeric(txtValues4.Text) <> True Then
                MsgBox("Invalid Input", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If
            formdi(3)
            num = 4
            strnum = 3
            txt4 = txtValues4.Text
        End If
    End Sub

    ''' <summary>
    ''' Converts the slot's value from the picked unit to the slot's base unit. It needs a list
    ''' selection and the sidval and strfirmdi left by formdi. Only xxx_tabpage2 values 0 and 1 do
    ''' any work, and whatever happens, the Finally empties and hides the picker.
    ''' </summary>
    Private Sub unitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unitok.Click
        str_passwd = "PASSWORD_PLACEHOLDER"
        If lstbox.Text <> "" Then
            FromIndex = lstbox.Text.ToString
        Else
            MsgBox("Unit is Not Selected")
            Exit Sub
        End If
        Try
            If xxx_tabpage2 = 0 Then
                Dim asm As Assembly
                Dim asm1 As Stream
                Dim fileName As String = "EngCalc.tbUnits.txt"
                asm = Assembly.GetExecutingAssembly
                asm1 = asm.GetManifestResourceStream(fileName)
                Dim rd As StreamReader = New StreamReader(asm1)
                Dim strBuff As String
                Dim strHold() As String

                ' Finds the line whose field 1 equals the selection and whose field 3 equals
                ' sidval; the field 3 check limits the search to lines that formdi listed.
                strBuff = rd.ReadLine
                Do While strBuff <> ""
                    strHold = strBuff.Split(",")
                    If (strHold(1) = FromIndex And strHold(3) = sidval) Then
                        a = strHold(0)
                        Exit Do
                    End If
                    strBuff = rd.ReadLine
                Loop

                ' Continues from the line just matched, not a new one, so this loop stops on that
                ' same line at once and d and d1 come from it. With no match, the first loop runs
                ' to the end of the stream, this loop does not run, and a, d and d1 keep their
                ' previous values.
                Do While strBuff <> ""
                    strHold = strBuff.Split(",")
                    If (strHold(0) = a) Then
                        d = strHold(1)
                        d1 = strHold(2)
                        Exit Do
                    End If
                    strBuff = rd.ReadLine
                Loop
                rd.Close()

                ' Uses a fresh reader because the base-unit line may come before the picked one.
                Dim rd0 As New StreamReader(asm.GetManifestResourceStream(fileName))
                Dim strBuff0 As String
                Dim strHold0() As String
                strBuff0 = rd0.ReadLine
                Do While strBuff0 <> ""
                    strHold0 = strBuff0.Split(",")
                    If strHold0(0) = strfirmdi Then
                        f = strHold0(1)
                        f1 = strHold0(2)
                        f3 = strHold0(3)
                        Exit Do
                    End If
                    strBuff0 = rd0.ReadLine
                Loop
                rd0.Close()
                ' All four are called, but each acts only when strnum equals its own slot, so at
                ' most one message appears per click.
                strnum_zero()
                strnum_one()
                strnum_two()
                strnum_three()
                ' Only tab 0 relabels the slot, appending d in parentheses; for example, strnum 2
                ' sets lblvalues3 to txtlbl3 followed by d in brackets.
                If Len(a) <> 0 Then
                    If strnum = 0 Then
                        lblvalues1.Text = txtlbl1 + "(" + d + ")"
                    End If
                    If strnum = 1 Then
                        lblvalues2.Text = txtlbl2 + "(" + d + ")"
                    End If
                    If strnum = 2 Then
                        lblvalues3.Text = txtlbl3 + "(" + d + ")"
                    End If
                    If strnum = 3 Then
                        lblvalues4.Text = txtlbl4 + "(" + d + ")"
                    End If
                End If
                lblvalues1.Size = New Size(122, 28)
                lblvalues2.Size = New Size(122, 28)
                lblvalues3.Size = New Size(122, 28)
                lblvalues4.Size = New Size(122, 28)
            End If
            ' Same lookups and conversion as tab 0, but the value labels keep their text.
            If xxx_tabpage2 = 1 Then
                Dim asm As Assembly
                Dim asm1 As Stream

                Dim fileName As String = "EngCalc.tbUnits.txt"
                asm = Assembly.GetExecutingAssembly
                asm1 = asm.GetManifestResourceStream(fileName)
                Dim rd As StreamReader = New StreamReader(asm1)
                Dim strBuff As String
                Dim strHold() As String

                strBuff = rd.ReadLine
                Do While strBuff <> ""
                    strHold = strBuff.Split(",")
                    If (strHold(1) = FromIndex And strHold(3) = sidval) Then
                        a = strHold(0)
                        Exit Do
                    End If
                    strBuff = rd.ReadLine
                Loop

                Do While strBuff <> ""
                    strHold = strBuff.Split(",")
                    If (strHold(0) = a) Then
                        d = strHold(1)
                        d1 = strHold(2)
                        Exit Do
                    End If
                    strBuff = rd.ReadLine
                Loop
                rd.Close()

                Dim rd0 As New StreamReader(asm.GetManifestResourceStream(fileName))
                Dim strBuff0 As String
                Dim strHold0() As String
                strBuff0 = rd0.ReadLine
                Do While strBuff0 <> ""
                    strHold0 = strBuff0.Split(",")
                    If strHold0(0) = strfirmdi Then
                        f = strHold0(1)
                        f1 = strHold0(2)
                        f3 = strHold0(3)
                        Exit Do
                    End If
                    strBuff0 = rd0.ReadLine
                Loop
                rd0.Close()

                strnum_zero()
                strnum_one()
                strnum_two()
                strnum_three()
                lblvalues1.Size = New Size(122, 28)
                lblvalues2.Size = New Size(122, 28)
                lblvalues3.Size = New Size(122, 28)
                lblvalues4.Size = New Size(122, 28)
            End If
        Catch

        Finally

            ' A nested Try, so a failure while hiding the picker cannot escape the Finally.
            Try
                lstbox.Items.Clear()
                lstbox.Visible = False
                Panel4.Visible = False
                Panel4.Hide()
            Catch

            End Try

        End Try
    End Sub

    ''' <summary>
    ''' Closes the picker without converting; strnum, sidval and strfirmdi stay as formdi left them.
    ''' </summary>
    Private Sub butcnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butcnl.Click
        lstbox.Items.Clear()
        lstbox.Visible = False
        Panel4.Visible = False
        Panel4.Hide()
    End Sub
    ''' <summary>
    ''' Converts slot 0's saved text from unit d to unit f. For the four listed values of a,
    ''' doconvert_temp receives only the value, d and f. Every other a goes to DoConvert, which also
    ''' receives f3, field 3 of the base-unit line.
    ''' </summary>
    Sub strnum_zero()
        If strnum = 0 Then
            c = txt1
            If a = "1021" Or a = "1015" Or a = "1017" Or a = "1020" Then
                cnv1 = doconvert_temp(c, d, f)
                MsgBox(c + " " + d + "=" + cnv1 + " " + f, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
            Else
                cnv1 = DoConvert(c, d, f, f3)
                MsgBox(c + " " + d + "=" + cnv1 + " " + f, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
            End If
            ' c is cleared after each message, so the next conversion reads the text again from
            ' txt1.
            c = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same steps as strnum_zero for slot 1, reading txt2 and storing the result in cnv2.
    ''' </summary>
    Sub strnum_one()
        If strnum = 1 Then
            c1 = txt2
            If a = "1021" Or a = "1015" Or a = "1017" Or a = "1020" Then
                cnv2 = doconvert_temp(c1, d, f)
                MsgBox(c1 + " " + d + "=" + cnv2 + " " + f, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
            Else
                cnv2 = DoConvert(c1, d, f, f3)
                MsgBox(c1 + " " + d + "=" + cnv2 + " " + f, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
            End If
            c1 = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same steps as strnum_zero for slot 2, reading txt3 and storing the result in cnv3.
    ''' </summary>
    Sub strnum_two()

        If strnum = 2 Then
            c2 = txt3
            If a = "1021" Or a = "1015" Or a = "1017" Or a = "1020" Then
                cnv3 = doconvert_temp(c2, d, f)
                MsgBox(c2 + " " + d + "=" + cnv3 + " " + f, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
            Else
                cnv3 = DoConvert(c2, d, f, f3)
                MsgBox(c2 + " " + d + "=" + cnv3 + " " + f, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
            End If
            c2 = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same steps as strnum_zero for slot 3, reading txt4 and storing the result in cnv4.
    ''' </summary>
    Sub strnum_three()
        If strnum = 3 Then
            c3 = txt4
            If a = "1021" Or a = "1015" Or a = "1017" Or a = "1020" Then
                cnv4 = doconvert_temp(c3, d, f)
                MsgBox(c3 + " " + d + "=" + cnv4 + " " + f, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
            Else
                cnv4 = DoConvert(c3, d, f, f3)
                MsgBox(c3 + " " + d + "=" + cnv4 + " " + f, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
            End If
            c3 = Nothing
        End If
    End Sub

End Class

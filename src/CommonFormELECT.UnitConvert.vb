' Builds a text summary of the current calculation and saves it to a file, runs a Yes/No options
' panel, converts single input and output values between a field's chosen unit and its original
' unit, and lists the alternative units for one field. Saving takes two clicks: but_save1_Click
' fills MAILARR and opens Panelsave, then Buttonsave_Click appends the prepared lines to a file.
' Unit listing reads the embedded tbUnits table twice, first to find the property of the field's
' current unit ID and then to add every unit sharing that property's SID value to lstbox. The
' options panel keeps a pending choice in iputpanel_y_n and commits it to iputpnl_yn_status only
' on OK. but_uconv_Click validates the focused field and then calls formdi or formdi_oput for it.
Imports System.Reflection
Imports System.IO
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Highest index of MAILARR, set in but_save1_Click and used as the upper bound of the write
    ''' loop in Buttonsave_Click, so saving relies on a summary having been built first.
    ''' </summary>
    Public tempx As Object

    Private Sub but_save1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_save1.Click
        bool_msg = True
        Dim ass As [Assembly]
        ' The resource name is registry.gp_nm plus ".txt" under the "EngCalc." prefix; each line
        ' holds "@"-separated fields, and field 2 is compared with registry.CalculatorNm.
        Dim string_lk As String = registry.gp_nm + ".txt"
        Dim strID As String = "EngCalc." + string_lk
        ass = [Assembly].GetExecutingAssembly()
        Dim srd As New StreamReader(ass.GetManifestResourceStream(strID))
        Dim lineInput As String
        Dim uval_x As String
        Dim objName As Object
        Dim arrlist As String()
        lineInput = srd.ReadLine()
        ' Stops at the first empty line or at end of stream, because ReadLine then returns
        ' Nothing, which VB compares as equal to "".
        While lineInput <> ""
            arrlist = lineInput.Split("@")
            ' On a match uval_x takes the same text as CalculatorNm, and the last matching line
            ' wins; if no line matches, uval_x stays Nothing and the title line starts with an
            ' empty title.
            If arrlist(2) = registry.CalculatorNm Then
                uval_x = arrlist(2)
            End If
            lineInput = srd.ReadLine()
        End While
        srd.Close()

        tempx = 34
        ' ReDim gives 35 slots, 0 through 34, but only 0 to 10 are filled below; Buttonsave_Click
        ' writes every slot up to tempx, so the unset ones are written as well.
        ReDim MAILARR(tempx)
        ' Hour, Minute and Second return plain integers, so the time is not zero-padded; for
        ' example 9:05:03 appears as "9:5:3".
        MAILARR(0) = uval_x + vbNewLine + "Date:" & Today.Date & "      Time:" & Hour(TimeOfDay) & ":" & Minute(TimeOfDay) & ":" & Second(TimeOfDay) & vbNewLine
        MAILARR(1) = vbCr
        MAILARR(2) = "Inputs :---------" + vbNewLine
        MAILARR(3) = vbCr
        ' Each row pairs a label with the value box one index lower: label N1 with value N0, N2
        ' with N1, and N3 with N2 as the single output.
        MAILARR(4) = lblValuesN1.Text + " = " + txtValuesN0.Text + vbNewLine
        MAILARR(5) = vbCr
        MAILARR(6) = lblValuesN2.Text + " = " + txtValuesN1.Text + vbNewLine
        MAILARR(7) = vbCr
        MAILARR(8) = "Outputs :---------" + vbNewLine
        MAILARR(9) = vbCr
        MAILARR(10) = lblValuesN3.Text + " = " + txtValuesN2.Text + vbNewLine

        ' The title becomes the proposed file name in TextBox3, which the user may edit before
        ' pressing Buttonsave.
        objName = uval_x
        Panelsave.BringToFront()
        TextBox3.Text = objName
        Panelsave.Visible = True

    End Sub


    ''' <summary>
    ''' Clears only the three boxes that the saved summary reads.
    ''' </summary>
    Private Sub but_clear1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_clear1.Click
        txtValuesN0.Text = ""
        txtValuesN1.Text = ""
        txtValuesN2.Text = ""
    End Sub

    ''' <summary>
    ''' Draws a double black border: a second rectangle one pixel in and two pixels smaller. The
    ''' size is picked from the exact form size, so a 240 by 268 form gets 215 by 121 and 213 by
    ''' 119, and any size not listed gets no border. Drawing errors are swallowed by the empty
    ''' Catch.
    ''' </summary>
    Private Sub Panelsave_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panelsave.Paint
        Dim myPen As Pen
        myPen = New Pen(Drawing.Color.Black)
        Dim graf As Graphics
        graf = e.Graphics
        Try
            If Me.Height = 268 And Me.Width = 240 Then
                graf.DrawRectangle(myPen, 0, 0, 240 - 25, 300 - 179)
                graf.DrawRectangle(myPen, 1, 1, 239 - 26, 299 - 180)
            ElseIf Me.Height = 188 And Me.Width = 320 Then
                graf.DrawRectangle(myPen, 0, 0, 320 - 61, 245 - 136)
                graf.DrawRectangle(myPen, 1, 1, 319 - 62, 244 - 137)
            ElseIf Me.Height = 240 And Me.Width = 240 Or Me.Height = 240 And Me.Width = 188 Or Me.Height = 188 And Me.Width = 240 Or Me.Height = 214 And Me.Width = 240 Or Me.Height = 240 And Me.Width = 214 Then
                graf.DrawRectangle(myPen, 0, 0, 240 - 39, 300 - 215)
                graf.DrawRectangle(myPen, 1, 1, 239 - 40, 299 - 216)
            End If
            myPen.Dispose()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Opens the file in append mode, the True argument, so saving twice under one name adds the
    ''' summary again at the end. If opening fails, the error is shown and the save panel stays
    ''' open.
    ''' </summary>
    Private Sub Buttonsave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Buttonsave.Click
        bool_msg = True
        Dim tempx2 As Object = TextBox3.Text
        Dim writer2 As System.IO.StreamWriter
        Try
            writer2 = New System.IO.StreamWriter("\My Documents\" & tempx2 & ".txt", True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EngCalc- Sample Works")
            Exit Sub
        End Try
        ' Writes entries 0 through tempx, one line each; the vbCr entries add extra spacing
        ' between rows.
        For i = 0 To tempx
            writer2.WriteLine(MAILARR(i))
        Next
        Panelsave.Visible = False
        ' The confirmation appears before Close, and Close is the point where the buffered lines
        ' are flushed to the file.
        MsgBox("File Saved As \My Documents\" + tempx2 + ".txt", MsgBoxStyle.Information, "EngCalc- Sample Works")
        writer2.Close()
    End Sub

    Private Sub Buttoncancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Buttoncancel.Click
        Panelsave.Visible = False
    End Sub

    ''' <summary>
    ''' Sets the radio buttons from the committed status: 1 selects Yes, 2 selects No, and any other
    ''' value falls back to Yes with a pending value of 1.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

        pnl_options.BringToFront()
        pnl_options.Visible = True
        ' Setting Checked here can raise the CheckedChanged handlers, which overwrite
        ' iputpanel_y_n, so the explicit assignment after each pair of radio updates is what fixes
        ' the pending value.
        If iputpnl_yn_status = 1 Then
            Me.option_y.Checked = True
            Me.option_n.Checked = False
            iputpanel_y_n = iputpnl_yn_status
        ElseIf iputpnl_yn_status = 2 Then
            Me.option_y.Checked = False
            Me.option_n.Checked = True
            iputpanel_y_n = iputpnl_yn_status
        Else
            Me.option_y.Checked = True
            Me.option_n.Checked = False
            iputpanel_y_n = 1
        End If
    End Sub

    Private Sub pnl_options_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnl_options.Paint
        Dim myPen As Pen
        myPen = New Pen(Drawing.Color.Black)
        Dim graf As Graphics
        graf = e.Graphics
        Try
            If Me.Height = 268 And Me.Width = 240 Then
                graf.DrawRectangle(myPen, 0, 0, 240 - 25, 300 - 179)
                graf.DrawRectangle(myPen, 1, 1, 239 - 26, 299 - 180)
            ElseIf Me.Height = 188 And Me.Width = 320 Then
                graf.DrawRectangle(myPen, 0, 0, 320 - 61, 245 - 136)
                graf.DrawRectangle(myPen, 1, 1, 319 - 62, 244 - 137)
            ElseIf Me.Height = 240 And Me.Width = 240 Or Me.Height = 240 And Me.Width = 188 Or Me.Height = 188 And Me.Width = 240 Or Me.Height = 214 And Me.Width = 240 Or Me.Height = 240 And Me.Width = 214 Then
                graf.DrawRectangle(myPen, 0, 0, 240 - 39, 300 - 215)
                graf.DrawRectangle(myPen, 1, 1, 239 - 40, 299 - 216)
            End If
            myPen.Dispose()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every change of Checked, including unchecking and changes made in code, so
    ''' iputpanel_y_n holds whichever handler ran last.
    ''' </summary>
    Private Sub option_y_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles option_y.CheckedChanged
        iputpanel_y_n = 1
    End Sub

    Private Sub option_n_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles option_n.CheckedChanged
        iputpanel_y_n = 2
    End Sub

    ''' <summary>
    ''' Only OK copies the pending choice into iputpnl_yn_status; OptionCan_Click leaves the
    ''' committed value unchanged.
    ''' </summary>
    Private Sub OptionOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionOK.Click
        iputpnl_yn_status = iputpanel_y_n
        pnl_options.Visible = False
    End Sub

    Private Sub OptionCan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCan.Click
        pnl_options.Visible = False
    End Sub


    ''' <summary>
    ''' Converts input nindex from unit arrUnitNamemetnus to arrUnitNameorig and stores the result
    ''' in uval_converted. If either name is empty or Nothing, or both are the same, the text passes
    ''' through unchanged. Two temperature units go to doconvert_temp, and any other pair goes to
    ''' DoConvert_mus_orig with both names and IDs.
    ''' </summary>
    Function fun_uval_converted(ByVal nindex As Integer) As String

        If arrUnitNamemetnus(nindex) = Nothing Then
            uval_converted(nindex) = arrtxtValues(nindex)
        ElseIf arrUnitNameorig(nindex) = Nothing Then
            uval_converted(nindex) = arrtxtValues(nindex)
        ElseIf arrUnitNamemetnus(nindex) = arrUnitNameorig(nindex) Then
            uval_converted(nindex) = arrtxtValues(nindex)
        ElseIf arrUnitNamemetnus(nindex) = "°C" Or arrUnitNamemetnus(nindex) = "°F" Or arrUnitNamemetnus(nindex) = "°K" Or arrUnitNamemetnus(nindex) = "°R" Then
            ' If only one side is a temperature unit, nothing is assigned, and the function
            ' returns whatever uval_converted(nindex) already held.
            If arrUnitNameorig(nindex) = "°C" Or arrUnitNameorig(nindex) = "°F" Or arrUnitNameorig(nindex) = "°K" Or arrUnitNameorig(nindex) = "°R" Then
                ' CSng reduces the value to single precision before conversion and throws on
                ' non-numeric text; the Double result becomes a string through implicit conversion
                ' using the current culture.
                Dim strType As Double = doconvert_temp(CSng(arrtxtValues(nindex)), arrUnitNamemetnus(nindex), arrUnitNameorig(nindex))
                Dim str_strType As String = strType
                uval_converted(nindex) = str_strType
            End If
        Else
            Dim strType As Double = DoConvert_mus_orig(CDbl(arrtxtValues(nindex)), arrUnitNamemetnus(nindex), arrUnitNameorig(nindex), arrUnitIDmetnus(nindex), arrUnitIDorig(nindex))
            Dim str_strType As String = strType
            uval_converted(nindex) = str_strType
        End If
        Return uval_converted(nindex)
    End Function


    ''' <summary>
    ''' Works in the opposite direction to fun_uval_converted: it converts output field nindex from
    ''' arrUnitNameorig to arrUnitNamemetnus, reading arrFieldValues through CStr, and it has the
    ''' same pass-through and mixed-temperature cases.
    ''' </summary>
    Function fun_output_converted(ByVal nindex As Integer) As String

        If arrUnitNameorig(nindex) = Nothing Then
            output_converted(nindex) = arrFieldValues(nindex)
        ElseIf arrUnitNamemetnus(nindex) = Nothing Then
            output_converted(nindex) = arrFieldValues(nindex)
        ElseIf arrUnitNameorig(nindex) = arrUnitNamemetnus(nindex) Then
            output_converted(nindex) = arrFieldValues(nindex)
        ElseIf arrUnitNameorig(nindex) = "°C" Or arrUnitNameorig(nindex) = "°F" Or arrUnitNameorig(nindex) = "°K" Or arrUnitNameorig(nindex) = "°R" Then
            If arrUnitNamemetnus(nindex) = "°C" Or arrUnitNamemetnus(nindex) = "°F" Or arrUnitNamemetnus(nindex) = "°K" Or arrUnitNamemetnus(nindex) = "°R" Then
                Dim strType As Double = doconvert_temp(CSng(CStr(arrFieldValues(nindex))), arrUnitNameorig(nindex), arrUnitNamemetnus(nindex))
                Dim str_strType As String = strType
                output_converted(nindex) = str_strType
            End If
        Else
            Dim strType As Double = DoConvert_mus_orig(CDbl(CStr(arrFieldValues(nindex))), arrUnitNameorig(nindex), arrUnitNamemetnus(nindex), arrUnitIDorig(nindex), arrUnitIDmetnus(nindex))
            Dim str_strType As String = strType
            output_converted(nindex) = str_strType
        End If
        Return output_converted(nindex)
    End Function

    ''' <summary>
    ''' Chooses the unit-ID list by strunitmode (2 uses id_us and any other value uses id_metric),
    ''' takes entry num, then shows every unit of the same property in lstbox on Panel4lst. Any
    ''' exception, such as num outside the list or a missing resource, is swallowed.
    ''' </summary>
    Public Sub formdi(ByVal num As Integer) 'this sub is used to show DI list units based on property id inidividual Unit
        Try
            If strunitmode = 1 Then
                strUnitsCSV = id_metric
            ElseIf strunitmode = 2 Then
                strUnitsCSV = id_us
            Else
                strUnitsCSV = id_metric
            End If
            arrUnitId = strUnitsCSV.Split(",")
            strfirmdi = arrUnitId(num)

            ' An ID of "9999" is treated as having no base unit: the user is told, and the first
            ' tab is selected again.
            If strfirmdi = "9999" Then
                bool_msg = True
                MsgBox("Base unit does not exist")
                Me.TabControl1.SelectedIndex = 0
                Exit Sub
            End If

            Dim strID As String = "EngCalc.tbUnits.txt"
            Dim ass As [Assembly]
            ass = [Assembly].GetExecutingAssembly()
            Dim srd As New StreamReader(ass.GetManifestResourceStream(strID))
            Dim lineInput As String
            Dim arrlist As String()

            lineInput = srd.ReadLine()
            ' The first pass finds the row whose field 0 equals the unit ID and keeps its field 3
            ' as strprop. If no row matches, strprop keeps its earlier value.
            While lineInput <> ""
                arrlist = lineInput.Split(",")
                If arrlist(0) = strfirmdi Then
                    strprop = arrlist(3)
                    Exit While
                End If
                lineInput = srd.ReadLine()
            End While
            srd.Close()
            sidval = SID(strprop)

            Dim srd1 As New StreamReader(ass.GetManifestResourceStream(strID))
            Dim lineInput1 As String
            Dim arrlist1 As String()

            lineInput1 = srd1.ReadLine()
            ' The second pass adds field 1, the unit name, of each row whose field 3 equals
            ' sidval. lstbox is not cleared here before items are added.
            While lineInput1 <> ""
                arrlist1 = lineInput1.Split(",")
                If arrlist1(3) = sidval Then
                    Me.lstbox.Items.Add(arrlist1(1))
                End If
                lineInput1 = srd1.ReadLine()
            End While
            srd1.Close()
            Me.TabControl1.Visible = False
            Me.Pnlkeybrdnew.Visible = False
            Me.Panel4lst.BringToFront()
            Me.Panel4lst.Visible = True
            Me.lstbox.Visible = True
            Me.unitok.Visible = True
            Me.butcnl.Visible = True
            ' Blanks entries 0 to 15 of the split array after the panel is shown. A shorter list
            ' throws at this point, and the empty Catch absorbs the error.
            For Z = 0 To 15
                arrUnitId(Z) = Nothing
            Next Z
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same as formdi for an output field, except that the list position is num_oput plus an offset
    ''' chosen by formid_elect. For example, 451 with num_oput 2 reads arrUnitId(5). For
    ''' formid_elect values not listed, strfirmdiot keeps its previous value.
    ''' </summary>
    Public Sub formdi_oput(ByVal num_oput As Integer) 'this sub is used to show DI list units based on property id inidividual Unit
        Try

            If strunitmode = 1 Then
                strUnitsCSV = id_metric
            ElseIf strunitmode = 2 Then
                strUnitsCSV = id_us
            Else
                strUnitsCSV = id_metric
            End If
            arrUnitId = strUnitsCSV.Split(",")

            If formid_elect = 448 Then
                strfirmdiot = arrUnitId(1 + num_oput)
            ElseIf formid_elect = 449 Then
                strfirmdiot = arrUnitId(1 + num_oput)
            ElseIf formid_elect = 451 Then
                strfirmdiot = arrUnitId(3 + num_oput)
            ElseIf formid_elect = 450 Then
                strfirmdiot = arrUnitId(2 + num_oput)
            ElseIf formid_elect = 444 Then
                strfirmdiot = arrUnitId(2 + num_oput)
            ElseIf formid_elect = 446 Then
                strfirmdiot = arrUnitId(1 + num_oput)
            ElseIf formid_elect = 447 Then
                strfirmdiot = arrUnitId(4 + num_oput)

            End If
            ' With no base unit, the user is sent back to the second tab instead of the first.
            If strfirmdiot = "9999" Then
                bool_msg = True
                MsgBox("Base unit does not exist")
                Me.TabControl1.SelectedIndex = 1
                Exit Sub
            End If

            str_passwd = "YOUR_DB_PASSWORD"
            Dim strID As String = "EngCalc.tbUnits.txt"
            Dim ass As [Assembly]
            ass = [Assembly].GetExecutingAssembly()
            Dim srd As New StreamReader(ass.GetManifestResourceStream(strID))
            Dim lineInput As String
            Dim arrlist As String()

            lineInput = srd.ReadLine()
            While lineInput <> ""
                arrlist = lineInput.Split(",")
                If arrlist(0) = strfirmdiot Then
                    ' Also records the current unit's name in unit_from before strprop is used to
                    ' find related units.
                    unit_from = arrlist(1)
                    strprop = arrlist(3)
                    Exit While
                End If
                lineInput = srd.ReadLine()

            End While
            srd.Close()

            sidval = SID(strprop)
            Dim srd1 As New StreamReader(ass.GetManifestResourceStream(strID))
            Dim lineInput1 As String
            Dim arrlist1 As String()

            lineInput1 = srd1.ReadLine()
            While lineInput1 <> ""
                arrlist1 = lineInput1.Split(",")

                If arrlist1(3) = sidval Then
                    Me.lstbox.Items.Add(arrlist1(1))
                End If
                lineInput1 = srd1.ReadLine()
            End While
            srd1.Close()

            Me.TabControl1.Visible = False
            Me.Pnlkeybrdnew.Visible = False
            Me.Panel4lst.BringToFront()
            Me.Panel4lst.Visible = True
            Me.lstbox.Visible = True
            Me.unitok.Visible = True
            Me.butcnl.Visible = True
            For Z = 0 To 15
                arrUnitId(Z) = Nothing
            Next Z
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Sets preventres first, then validates the field chosen by txt_input_id (1 to 4) or
    ''' txt_otput_id (0 to 5) on the active tab and opens its unit list. Other ID values do nothing
    ''' further.
    ''' </summary>
    Private Sub but_uconv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_uconv.Click

        preventres = True
        If Me.TabControl1.SelectedIndex = 0 Then
            ' Copies the shared entry box into the selected input, rejects blank or non-numeric
            ' text while staying on the first tab, then calls formdi with the zero-based index and
            ' saves the text in the matching registry field.
            If txt_input_id = 1 Then
                Me.txtValues0.Text = Me.txtCommon.Text
                If Len(Me.txtValues0.Text) = 0 Then
                    MsgBox("Blank Input", MsgBoxStyle.Critical, "EngCalc- Sample Works")
                    Me.TabControl1.SelectedIndex = 0
                    Exit Sub
                ElseIf Not IsNumeric(Me.txtValues0.Text) Then
                    MsgBox("Invalid Input", MsgBoxStyle.Critical, "EngCalc- Sample Works")
                    Me.TabControl1.SelectedIndex = 0
                    Exit Sub
                End If

                ' For the first input, registry.strnum is set before formdi runs; for the other
                ' inputs it is set afterwards.
                registry.strnum = 0
                formdi(0)
                num = 1
                registry.txt1 = Me.txtValues0.Text

            ElseIf txt_input_id = 2 Then

                Me.txtValues1.Text = Me.txtCommon.Text
                If Len(Me.txtValues1.Text) = 0 Then
                    MsgBox("Blank Input", MsgBoxStyle.Critical, "EngCalc- Sample Works")
                    Me.TabControl1.SelectedIndex = 0
                    Exit Sub
                ElseIf Not IsNumeric(Me.txtValues1.Text) Then
                    MsgBox("Invalid Input", MsgBoxStyle.Critical, "EngCalc- Sample Works")
                    Me.TabControl1.SelectedIndex = 0
                    Exit Sub
                End If
                formdi(1)
                num = 2

                registry.txt2 = Me.txtValues1.Text
                registry.strnum = 1

            ElseIf txt_input_id = 3 Then

                Me.txtValues2.Text = Me.txtCommon.Text
                If Len(Me.txtValues2.Text) = 0 Then
                    MsgBox("Blank Input", MsgBoxStyle.Critical, "EngCalc- Sample Works")
                    Me.TabControl1.SelectedIndex = 0
                    Exit Sub
                ElseIf Not IsNumeric(Me.txtValues2.Text) Then
                    MsgBox("Invalid Input", MsgBoxStyle.Critical, "EngCalc- Sample Works")
                    Me.TabControl1.SelectedIndex = 0
                    Exit Sub
                End If
                formdi(2)
                num = 3
                registry.strnum = 2
                registry.txt3 = Me.txtValues2.Text

            ElseIf txt_input_id = 4 Then
                Me.txtValues3.Text = Me.txtCommon.Text
                If Len(Me.txtValues3.Text) = 0 Then
                    MsgBox("Blank Input", MsgBoxStyle.Critical, "EngCalc- Sample Works")
                    Me.TabControl1.SelectedIndex = 0
                    Exit Sub
                ElseIf Not IsNumeric(Me.txtValues3.Text) Then
                    MsgBox("Invalid Input", MsgBoxStyle.Critical, "EngCalc- Sample Works")
                    Me.TabControl1.SelectedIndex = 0
                    Exit Sub
                End If

                formdi(3)
                num = 4
                registry.strnum = 3
                registry.txt4 = Me.txtValues3.Text
            End If
        ElseIf (xxx_tabpage2 = 1 And Me.TabControl1.SelectedIndex = 1) Then
            If txt_otput_id = 0 Then
                If Len(Me.txtValOP0.Text) = 0 Then
                    Me.TabControl1.SelectedIndex = 1
                    Exit Sub
                End If
                formdi_oput(0)
                registry.txt_oput = Me.txtValOP0.Text
            ElseIf txt_otput_id = 1 Then
                If Len(Me.txtValOP1.Text) = 0 Then
                    Me.TabControl1.SelectedIndex = 1
                    Exit Sub
                End If
                formdi_oput(1)
                registry.txt_oput = Me.txtValOP1.Text
            ElseIf txt_otput_id = 2 Then
                If Len(Me.txtValOP2.Text) = 0 Then
                    Me.TabControl1.SelectedIndex = 1
                    Exit Sub
                End If
                formdi_oput(2)
                registry.txt_oput = Me.txtValOP2.Text

            ElseIf txt_otput_id = 3 Then
                If Len(Me.txtValOP3.Text) = 0 Then
                    Me.TabControl1.SelectedIndex = 1
                    Exit Sub
                End If

                formdi_oput(3)
                registry.txt_oput = Me.txtValOP3.Text

            ElseIf txt_otput_id = 4 Then
                If Len(Me.txtValOP4.Text) = 0 Then
                    Me.TabControl1.SelectedIndex = 1
                    Exit Sub
                End If
                formdi_oput(4)
                registry.txt_oput = Me.txtValOP4.Text

            ElseIf txt_otput_id = 5 Then
                If Len(Me.txtValOP5.Text) = 0 Then
                    Me.TabControl1.SelectedIndex = 1
                    Exit Sub
                End If
                formdi_oput(5)
                registry.txt_oput = Me.txtValOP5.Text
            End If
        End If
    End Sub

End Class

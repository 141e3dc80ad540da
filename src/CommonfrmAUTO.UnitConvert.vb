Imports System.Math
Imports System.IO
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Linq
Imports System.Net.Mail
Imports System.Reflection
Imports System.Runtime
Imports System.Security.Permissions
Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

#Region "Declarations/Simple Functions"

    ''' <summary>
    ''' Returns the value at nindex as text, converted from arrUnitNameorig to arrUnitNamemetnus. If
    ''' either name is missing or both are equal, the value is returned as stored. The result is
    ''' also kept in output_converted(nindex).
    ''' </summary>
    Function fun_output_converted(ByVal nindex As Integer) As String
        'convert
        If arrUnitNameorig(nindex) = Nothing Then
            ' VB string comparison treats Nothing and "" alike, so an empty unit name also returns
            ' the value unchanged.
            output_converted(nindex) = CStr(arrFieldValues(nindex))
        ElseIf arrUnitNamemetnus(nindex) = Nothing Then
            output_converted(nindex) = CStr(arrFieldValues(nindex))
        ElseIf arrUnitNameorig(nindex) = arrUnitNamemetnus(nindex) Then
            output_converted(nindex) = CStr(arrFieldValues(nindex))
        Else
            'if Temp
            If arrUnitNameorig(nindex) = "°C" Or arrUnitNameorig(nindex) = "°F" Or arrUnitNameorig(nindex) = "°K" Or arrUnitNameorig(nindex) = "°R" Then
                If arrUnitNamemetnus(nindex) = "°C" Or arrUnitNamemetnus(nindex) = "°F" Or arrUnitNamemetnus(nindex) = "°K" Or arrUnitNamemetnus(nindex) = "°R" Then
                    ' Temperatures go through single precision, which keeps about 7 significant
                    ' digits, so 1234567.89 comes back near 1234568.
                    output_converted(nindex) = ModStaticForms.doconvert_temp(CSng(CStr(arrFieldValues(nindex))), arrUnitNameorig(nindex), arrUnitNamemetnus(nindex))
                End If
            Else
                ' Non-temperature units pass both unit names and both unit IDs to
                ' DoConvert_mus_orig.
                output_converted(nindex) = ModStaticForms.DoConvert_mus_orig(CDbl(CStr(arrFieldValues(nindex))), arrUnitNameorig(nindex), arrUnitNamemetnus(nindex), arrUnitIDorig(nindex), arrUnitIDmetnus(nindex))
            End If
        End If
        Return output_converted(nindex)
    End Function

#End Region

#Region "COMBOBOX"

    ''' <summary>
    ''' Lists in lstbox every unit that shares the sid of the base unit of input field num, then
    ''' swaps the tabs for the list panel. num is a zero-based position in the comma-separated ID
    ''' list, taken from id_us when strunitmode is 2 and from id_metric otherwise.
    ''' </summary>
    Public Sub formdi(ByVal num As Integer)
        ':::Returns System Unit ID for the selected Units from "tbUnits.txt"
        Dim x As Integer
        Dim rl, rl2 As System.IO.StreamReader
        Dim ln_control, ln_control2 As String
        Dim resource_control As String
        Dim assm As System.Reflection.Assembly
        Dim data() As String
        Dim data2() As String

        Try
            'Load the Units***********************************************************
            ':::Loading of unit has been attempted from "tbunits.txt" ,
            'utilizing system_unit_id instead of system_unit_name

            ':::Fetching system unit id for the selected unit as per id from  2D array
            If strunitmode = 1 Then
                strUnitsCSV = id_metric
            ElseIf strunitmode = 2 Then
                strUnitsCSV = id_us
            Else : strUnitsCSV = id_metric
            End If

            ':::Returns array of System unit IDs from the selected unit

            arrUnitId = strUnitsCSV.Split(",")

            strfirmdi = arrUnitId(num)

            ' An ID of "9999" gets the "Base unit does not exist" message, returns to the first
            ' tab and opens no list.
            If strfirmdi = "9999" Then
                bool_msg = True
                MsgBox("Base unit does not exist")
                TabControl1.SelectedIndex = 0
                Exit Sub
            End If


            resource_control = "EngCalc.tbUnits.txt"

            assm = Assembly.GetExecutingAssembly()
            rl = New StreamReader(assm.GetManifestResourceStream(resource_control))

            ' ReadLine returns Nothing at the end of the resource, and VB treats Nothing <> "" as
            ' False. Either that or a blank line ends the scan, so rows after a blank line in
            ' tbUnits.txt are never read.
            ln_control = rl.ReadLine
            While ln_control <> ""
                '' :> This loop will return "selected unit prop" from "tbUnits.txt" by matching selected "strfirmdi" with 1st element of "ln_control"
                data = ln_control.Split(",")
                ' The first matching row wins. If none matches, strprop keeps its value from the
                ' previous call.
                If data(0) = strfirmdi Then
                    strprop = data(3)
                    Exit While
                End If
                ln_control = rl.ReadLine

            End While

            rl.Close()

            ' *** Once the Junction property sid is fetched now pass it 
            ' *** to the function SID(strprop) and get the corresponding SID Values

            sidval = SID(strprop)


            ' A fresh reader is needed because the first one has been closed partway through the
            ' file; this pass must scan every row from the top.
            rl2 = New StreamReader(assm.GetManifestResourceStream(resource_control))
            ln_control2 = rl2.ReadLine

            While ln_control2 <> ""
                data2 = ln_control2.Split(",")

                If data2(3) = sidval Then
                    ' Items are only cleared in unitok_Click and butcnl_Click, so opening the list
                    ' twice without closing it lists each unit twice.
                    lstbox.Items.Add(data2(1))
                End If

                ln_control2 = rl2.ReadLine
            End While
            rl2.Close()

            TabControl1.Visible = False
            Pnlkeybrdnew.Visible = False
            Panel4lst.BringToFront()
            Panel4lst.Visible = True
            lstbox.Visible = True
            unitok.Visible = True
            butcnl.Visible = True

            ' Entries 0 to 15 are cleared, so the ID list must hold at least 16 entries for this
            ' loop to finish.
            For Z = 0 To 15
                arrUnitId(Z) = Nothing
            Next

        Catch
        End Try

    End Sub


    ''' <summary>
    ''' Output-field version of formdi. It also sets unit_from, the name of the field's base unit.
    ''' The position in the ID list is num_oput plus an offset per form: 858 and 860 add 3, 862 adds
    ''' 2, 861 and 863 add 4. For example, form 863 with output 1 reads position 5. Form 864 and any
    ''' other form leave strfirmdiot as the previous call set it.
    ''' </summary>
    Public Sub formdi_oput(ByVal num_oput As Integer)
        ':::Returns System Unit ID for the selected Units from "tbUnits.txt"
        Dim x As Integer
        Dim rl, rl2 As System.IO.StreamReader
        Dim ln_control, ln_control2 As String
        Dim resource_control, resource_control2 As String
        Dim assm As System.Reflection.Assembly
        Dim data() As String
        Dim data2() As String

        Try

            ':::Fetching system unit id for the selected unit as per id from  2D array

            If strunitmode = 1 Then
                strUnitsCSV = id_metric
            ElseIf strunitmode = 2 Then
                strUnitsCSV = id_us
            Else : strUnitsCSV = id_metric
            End If

            ':::Returns array of System unit IDs from the selected unit

            arrUnitId = strUnitsCSV.Split(",")


            If formid_elect = 858 Then
                strfirmdiot = arrUnitID(3 + num_oput)
            ElseIf formid_elect = 862 Then
                strfirmdiot = arrUnitID(2 + num_oput)
            ElseIf formid_elect = 860 Then
                strfirmdiot = arrUnitID(3 + num_oput)
            ElseIf formid_elect = 863 Then
                strfirmdiot = arrUnitID(4 + num_oput)
            ElseIf formid_elect = 861 Then
                strfirmdiot = arrUnitID(4 + num_oput)
            ElseIf formid_elect = 864 Then
            End If

            ' "9999" gets the same message as formdi but returns to the second tab.
            If strfirmdiot = "9999" Then
                bool_msg = True
                MsgBox("Base unit does not exist")
                TabControl1.SelectedIndex = 1
                Exit Sub
            End If

            str_passwd = "DB_PASSWORD"

            resource_control = "EngCalc.tbUnits.txt"

            assm = Assembly.GetExecutingAssembly()
            rl = New StreamReader(assm.GetManifestResourceStream(resource_control))

            ln_control = rl.ReadLine

            ':: Returns properties sid and The Unit selected need to be Converted

            While ln_control <> ""
                data = ln_control.Split(",")
                If data(0) = strfirmdiot Then
                    unit_from = data(1)
                    strprop = data(3)
                    Exit While
                End If
                ln_control = rl.ReadLine
            End While
            rl.Close()
            '****************************************************
            ''''**** Once the Junction property is fetched now pass it 
            '''' Take "Junction Property" fetched above as argument and 
            '''' Relate with first element of "tbSid.txt" then return "sid" from "tbSid.txt"
            '''' This returned value is save in global variable "sidval" i.e. "System Identification"
            '****************************************************

            sidval = SID(strprop)

            ' *** Now Once we have got the SID Values after passing the Junction property 
            ' *** Comparing them with the strprop values and load the Units 

            rl2 = New StreamReader(assm.GetManifestResourceStream(resource_control))
            ln_control2 = rl2.ReadLine

            While ln_control2 <> ""
                data2 = ln_control2.Split(",")

                If data2(3) = sidval Then
                    lstbox.Items.Add(data2(1))
                End If

                ln_control2 = rl2.ReadLine
            End While
            rl2.Close()

            TabControl1.Visible = False
            Pnlkeybrdnew.Visible = False
            Panel4lst.BringToFront()
            Panel4lst.Visible = True
            lstbox.Visible = True
            unitok.Visible = True
            butcnl.Visible = True

        Catch
        End Try

    End Sub

#End Region

#Region "Buttons Click Functions"

    ''' <summary>
    ''' Input fields are picked by txt_input_id 1 to 4, output fields by txt_otput_id 0 to 3. strnum
    ''' holds the zero-based input field, and unitok_Click reads it to choose the message and the
    ''' label.
    ''' </summary>
    Private Sub but_uconv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_uconv.Click

        preventres = True

        If TabControl1.SelectedIndex = 0 Then
            If txt_input_id = 1 Then
                txtValues0.Text = txtCommon.Text

                ' Blank text is checked before IsNumeric. IsNumeric also accepts forms such as
                ' "1E3" and text with surrounding spaces.
                If Len(txtValues0.Text) = 0 Then
                    MsgBox("Blank Input", 16, "EngCalc- CYVELOR Tech")
                    TabControl1.SelectedIndex = 0
                    Exit Sub
                ElseIf IsNumeric(txtValues0.Text) = False Then
                    MsgBox("Invalid Input", 16, "EngCalc- CYVELOR Tech")
                    TabControl1.SelectedIndex = 0
                    Exit Sub
                End If
                strnum = 0
                formdi(0)
                num = 1
                txt1 = txtValues0.Text

            ElseIf txt_input_id = 2 Then
                txtValues1.Text = txtCommon.Text

                If Len(txtValues1.Text) = 0 Then
                    MsgBox("Blank Input", 16, "EngCalc- CYVELOR Tech")
                    TabControl1.SelectedIndex = 0
                    Exit Sub
                ElseIf IsNumeric(txtValues1.Text) = False Then
                    MsgBox("Invalid Input", 16, "EngCalc- CYVELOR Tech")
                    TabControl1.SelectedIndex = 0
                    Exit Sub
                End If

                formdi(1)
                num = 2
                txt2 = txtValues1.Text
                strnum = 1

            ElseIf txt_input_id = 3 Then
                txtValues2.Text = txtCommon.Text

                If Len(txtValues2.Text) = 0 Then
                    MsgBox("Blank Input", 16, "EngCalc- CYVELOR Tech")
                    TabControl1.SelectedIndex = 0
                    Exit Sub
                ElseIf IsNumeric(txtValues2.Text) = False Then
                    MsgBox("Invalid Input", 16, "EngCalc- CYVELOR Tech")
                    TabControl1.SelectedIndex = 0
                    Exit Sub
                End If
                formdi(2)
                num = 3
                strnum = 2
                txt3 = txtValues2.Text

            ElseIf txt_input_id = 4 Then
                txtValues3.Text = txtCommon.Text

                If Len(txtValues3.Text) = 0 Then
                    MsgBox("Blank Input", 16, "EngCalc- CYVELOR Tech")
                    TabControl1.SelectedIndex = 0
                    Exit Sub
                ElseIf IsNumeric(txtValues3.Text) = False Then
                    MsgBox("Invalid Input", 16, "EngCalc- CYVELOR Tech")
                    TabControl1.SelectedIndex = 0
                    Exit Sub
                End If
                formdi(3)
                num = 4
                strnum = 3
                txt4 = txtValues3.Text

            End If
        ElseIf xxx_tabpage2 = 1 And TabControl1.SelectedIndex = 1 Then


            ' The output tab is handled only when xxx_tabpage2 is 1. Output text is only checked
            ' for blank, not for being numeric.
            If txt_otput_id = 0 Then
                If Len(txtValOP0.Text) = 0 Then
                    TabControl1.SelectedIndex = 1
                    Exit Sub
                End If
                formdi_oput(0)
                txt_oput = txtValOP0.Text

            ElseIf txt_otput_id = 1 Then
                If Len(txtValOP1.Text) = 0 Then
                    TabControl1.SelectedIndex = 1
                    Exit Sub
                End If
                formdi_oput(1)
                txt_oput = txtValOP1.Text

            ElseIf txt_otput_id = 2 Then
                If Len(txtValOP2.Text) = 0 Then
                    TabControl1.SelectedIndex = 1
                    Exit Sub
                End If
                formdi_oput(2)
                txt_oput = txtValOP2.Text

            ElseIf txt_otput_id = 3 Then
                If Len(txtValOP3.Text) = 0 Then
                    TabControl1.SelectedIndex = 1
                    Exit Sub
                End If
                formdi_oput(3)
                txt_oput = txtValOP3.Text
            End If

        End If


    End Sub

    ''' <summary>
    ''' Applies the unit chosen in lstbox. On the first tab it converts the field value into the
    ''' field's base unit and relabels the field. On the second tab it converts the output value
    ''' from its base unit into the chosen unit.
    ''' </summary>
    Private Sub unitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unitok.Click

        Dim rl, rl2 As System.IO.StreamReader
        Dim ln_control, ln_control2 As String
        Dim resource_control As String
        Dim assm As System.Reflection.Assembly
        Dim data() As String
        Dim data2() As String
        Dim data3() As String


        If lstbox.Text <> "" Then
            ':::Selected unit from listbox i.e seletion of FromIndex using seleced index in ListBox

            FromIndex = (lstbox.Text).ToString
        Else
            MsgBox("Unit is Not Selected")
            Exit Sub
        End If

        Try

            If TabControl1.SelectedIndex = 0 Then
                str_passwd = "DB_PASSWORD"
                '****************************************************
                ''''**** Loading of System Identifier (sid)is not be attempted 
                ''''from "tbSidTypeId.txt" ,### "objmkon" = loading(3) ###
                ''''Fetching Junction Property of the Selected Unit from "tbunits.txt"
                '';:Returns System id for the selected unit through junction property 
                ''''since assigned property is None
                '''' 1. First the unit from the "lstbox" is fetched
                '''' 2. Taken to the Form Field (i.e. from, to, input, output etc)
                '''' 3. Relate "lstbox" text to the txt file "tbUnits.txt" 
                '''' 4. Returns the "system_id" (1st element of the tbUnits.txt)
                '''' This related unit system_id is save in global variable "a"
                '****************************************************

                resource_control = "EngCalc.tbUnits.txt"

                assm = Assembly.GetExecutingAssembly()
                rl = New StreamReader(assm.GetManifestResourceStream(resource_control))

                ln_control = rl.ReadLine

                ' *** Checking  1st element of "tbUnits.txt" w.r.t System id i.e "sidval"
                ' *** Here first check selected "lstbox.text" & "sid" --> to return first element

                While ln_control <> ""
                    data = ln_control.Split(",")
                    ' Matching on both name and sidval takes the row from the group that was
                    ' listed; the same name in a row with another sid is skipped.
                    If data(1) = FromIndex And data(3) = sidval Then
                        a = data(0)
                        Exit While
                    End If
                    ln_control = rl.ReadLine
                End While

                ' *** Now the when First element of the tbunits.txt is fetched then 
                ' *** seaching the same element in the same file and return the 
                ' *** the corresponding  system unit id,unit_factor,junction_unit,Property etc all values
                ' ***  Use system_unit_id to display respective unit on the screen
                ' --- here at index 0 we retrive only system_unit_id (as a) and then pass this once to load all its
                ' --- corresponding other values from the same file
                ' --- Display the unit on desired form

                ' ****************************************************
                ''''**** 5. Relate system unit id "a" Relate to the text file "tbunits.txt" 
                ''''following values corresponding to "a" will be fetched from the text file
                ''''(a) System unit id
                ''''(b) unit name
                ''''(c) unit_factor
                ''''(d) Unit Junction
                ''''(e) Unit Property
                ''''This fetched unit name will be saved in global variable "d"
                ''''This fetched unit factor will be saved in global variable "d1"
                '''' 6. Now loading of corresponding values of "FROM" field above values will be fetched
                '''' from tbunits.txt a.
                '''' (1) f = to unit
                '''' (2) f1 = to factor
                '''' (3) getting the to unit junction f3
                '*****************************************************

                While ln_control <> ""
                    ' This loop starts on the row where the previous loop stopped, which already
                    ' has ID a, so it ends on its first pass. If a was not found, the reader is at
                    ' the end, and d and d1 keep their old values.
                    data2 = ln_control.Split(",")
                    If data2(0) = a Then
                        d = data2(1)
                        d1 = data2(2)
                        Exit While
                    End If
                    ln_control = rl.ReadLine
                End While

                rl.Close()

                rl2 = New StreamReader(assm.GetManifestResourceStream(resource_control))
                ln_control2 = rl2.ReadLine

                While ln_control2 <> ""
                    data3 = ln_control2.Split(",")
                    ' The field's base unit: f is the target name, and f3 (column 3) is passed to
                    ' DoConvert as its fourth argument.
                    If data3(0) = strfirmdi Then
                        f = data3(1)
                        f1 = data3(2)
                        f3 = data3(3)
                        Exit While
                    End If
                    ln_control2 = rl2.ReadLine
                End While
                rl2.Close()

                'added to ensure label gets updated as soon as a unit changes
                'for all text boxes
                strnum_zero()
                strnum_one()
                strnum_two()
                strnum_three()


                '''''' FOR ALL INPUT TEXT BOX
                If formid_elect = 858 Then
                    ' Len(Nothing) is 0, so the label is left unchanged when no unit ID was found.
                    ' Each form shifts which label belongs to field 0: lblValues1 on 858,
                    ' lblValues2 on 862 and 863, lblValues3 on 860 and 861.
                    If Len(a) <> 0 Then
                        If strnum = 0 Then
                            lblValues1.Text = txtlbl1 & "(" & d & ")"
                        End If
                        If strnum = 1 Then
                            lblValues2.Text = txtlbl2 & "(" & d & ")"
                        End If
                        If strnum = 2 Then
                            lblValues3.Text = txtlbl3 & "(" & d & ")"
                        End If
                    End If

                ElseIf formid_elect = 862 Then
                    If Len(a) <> 0 Then
                        If strnum = 0 Then
                            lblValues2.Text = txtlbl1 & "(" & d & ")"
                        End If
                        If strnum = 1 Then
                            lblValues3.Text = txtlbl2 & "(" & d & ")"
                        End If
                    End If

                ElseIf formid_elect = 860 Then
                    If Len(a) <> 0 Then
                        If strnum = 0 Then
                            lblValues3.Text = txtlbl1 & "(" & d & ")"
                        End If
                        If strnum = 1 Then
                            lblValues4.Text = txtlbl2 & "(" & d & ")"
                        End If
                        If strnum = 2 Then
                            lblValues5.Text = txtlbl3 & "(" & d & ")"
                        End If
                    End If
                ElseIf formid_elect = 863 Then
                    If Len(a) <> 0 Then
                        If strnum = 0 Then
                            lblValues2.Text = txtlbl1 & "(" & d & ")"
                        End If
                        If strnum = 1 Then
                            lblValues3.Text = txtlbl2 & "(" & d & ")"
                        End If
                        If strnum = 2 Then
                            lblValues4.Text = txtlbl3 & "(" & d & ")"
                        End If
                        If strnum = 3 Then
                            lblValues5.Text = txtlbl4 & "(" & d & ")"
                        End If
                    End If

                ElseIf formid_elect = 861 Then
                    If Len(a) <> 0 Then
                        If strnum = 0 Then
                            lblValues3.Text = txtlbl1 & "(" & d & ")"
                        End If
                        If strnum = 1 Then
                            lblValues4.Text = txtlbl2 & "(" & d & ")"
                        End If
                        If strnum = 2 Then
                            lblValues5.Text = txtlbl3 & "(" & d & ")"
                        End If
                        If strnum = 3 Then
                            lblValues6.Text = txtlbl4 & "(" & d & ")"
                        End If
                    End If

                ElseIf formid_elect = 864 Then
                End If
            End If

        Catch
        Finally
            ' Runs even after an error, so the list panel always closes and the tabs come back.
            Try

                lstbox.Items.Clear()
                lstbox.Visible = False
                Panel4lst.Visible = False
                TabControl1.Visible = True
                Panel4lst.Hide()
            Catch
            End Try
        End Try


        If xxx_tabpage2 = 1 And TabControl1.SelectedIndex = 1 Then
            Try
                ' Temperatures are recognised here by unit name, whereas strnum_zero and
                ' strnum_one use unit IDs.
                If unit_from = "°C" Or unit_from = "°F" Or unit_from = "°K" Or unit_from = "°R" Then
                    MsgBox(txt_oput & " " & unit_from & "=" & ModStaticForms.doconvert_temp(CSng(txt_oput), unit_from, FromIndex) & " " & FromIndex, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
                Else
                    ' txt_oput is passed as text, and sidval selects the unit group.
                    MsgBox(txt_oput & " " & unit_from & "=" & ModStaticForms.DoConvert(txt_oput, unit_from, FromIndex, sidval) & " " & FromIndex, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")

                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            End Try
        End If

        ' Any value other than 0 or 1 leaves the current tab selected.
        If tabpage_remain = 0 Then
            TabControl1.SelectedIndex = 0

        ElseIf tabpage_remain = 1 Then
            TabControl1.SelectedIndex = 1

        End If

    End Sub

    Private Sub butcnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butcnl.Click
        lstbox.Items.Clear()
        lstbox.Visible = False
        Panel4lst.Visible = False
        TabControl1.Visible = True
        Panel4lst.Hide()
    End Sub

#End Region

#Region "String calculator for remaining strnums"

    ''' <summary>
    ''' Converts txt1 from the chosen unit d into the field's base unit f and shows it as
    ''' "&lt;value&gt; &lt;d&gt;=&lt;result&gt; &lt;f&gt;". For example, an entry of 12 shows as "12
    ''' &lt;d&gt;=&lt;result&gt; &lt;f&gt;".
    ''' </summary>
    Public Sub strnum_zero()
        If strnum = 0 Then
            c = txt1
            ' c is set before this exit, so on the output tab it keeps the value of txt1.
            If xxx_tabpage2 = 1 And TabControl1.SelectedIndex = 1 Then
                Exit Sub
            End If
            cnv1 = Nothing

            ' These four unit IDs use doconvert_temp, which takes the value as single precision.
            ' Every other ID uses DoConvert with f3.
            If a = "1021" Or a = "1015" Or a = "1017" Or a = "1020" Then
                cnv1 = ModStaticForms.doconvert_temp(CSng(c), d, f)
                MsgBox(c & " " & d & "=" & cnv1 & " " & f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            Else
                cnv1 = ModStaticForms.DoConvert(CStr(c), d, f, f3)
                MsgBox(c & " " & d & "=" & cnv1 & " " & f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            End If
            ' Cleared so the next call starts from the current txt1.
            c = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Same as strnum_zero for the second input field, using txt2 and cnv2.
    ''' </summary>
    Public Sub strnum_one()
        If strnum = 1 Then
            c1 = txt2
            If xxx_tabpage2 = 1 And TabControl1.SelectedIndex = 1 Then
                Exit Sub
            End If
            cnv2 = Nothing

            If a = "1021" Or a = "1015" Or a = "1017" Or a = "1020" Then
                cnv2 = ModStaticForms.doconvert_temp(CSng(c1), d, f)
                MsgBox(c1 & " " & d & "=" & cnv2 & " " & f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            Else
                cnv2 = ModStaticForms.DoConvert(CStr(c1), d, f, f3)
                MsgBox(c1 & " " & d & "=" & cnv2 & " " & f, MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
            End If

            c1 = Nothing
        End If

    End Sub

#End Region

#Region "Variables Declaration"

#End Region

End Class

' This partial form builds plain-text reports of a calculator's inputs and outputs, runs two small
' calculations, and manages a save panel and an options panel. Each report handler looks up the
' calculator name in an embedded text resource and fills the shared MAILARR array with labelled
' lines. It then shows a save panel with that name as the default file name. The panel's save
' button appends MAILARR entries 0 through tempx to a file, so a report handler must run before
' it. The options panel holds a yes/no choice in iputpanel_y_n and copies it to iputpnl_yn_status
' only when OK is pressed.
Option Strict Off
Option Explicit On
Imports System.Convert
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32.Registry

Partial Public Class CommonfrmAUTO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a report whose layout depends on staticname: cases 858 and 860 to 863 each map their
    ''' own mix of text boxes and combo boxes to labels, and any other value fills only the header
    ''' entries 0 to 3. The result goes to the Panelsave path (TextBox3 and Buttonsave), not the
    ''' Panel_save path.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim i As Integer
        bool_msg = True
        Dim asminfo As System.Reflection.Assembly

        ' The resource name is "EngCalc." plus registry.gp_nm plus ".txt". For example, if gp_nm
        ' is "Elec", the stream read is "EngCalc.Elec.txt".
        Dim name As String = registry.gp_nm & ".txt"

        Dim fullname As String = "EngCalc" & "." & name
        asminfo = System.Reflection.Assembly.GetExecutingAssembly()
        Dim sfile As New IO.StreamReader(asminfo.GetManifestResourceStream(fullname))

        Dim ssub
        Dim Line As String
        Dim sCalc As String

        ' Reading stops at the first empty line or at the end of the stream. ReadLine returns
        ' Nothing at the end, and in Visual Basic Nothing compares equal to "". Each line is split
        ' on "@", so it needs at least three fields or words(2) throws.
        Line = sfile.ReadLine()
        While Line <> ""

            Dim words() As String = Line.Split("@")

            ' sCalc only ever takes the value of registry.CalculatorNm, and only when some line's
            ' third field matches it. For example, the line "x@y@Ohm" with CalculatorNm "Ohm" sets
            ' sCalc to "Ohm". If no line matches, sCalc stays Nothing.
            If words(2) = registry.CalculatorNm Then
                sCalc = words(2)
            End If
            Line = sfile.ReadLine()
        End While
        sfile.Close()

        ' With tempx = 34, ReDim gives 35 slots (0 to 34). The file writer loops over all of them,
        ' so slots this report does not fill are still written out.
        tempx = 34
        ReDim MAILARR(tempx)
        ' The time is joined from Hour, Minute and Second with no zero padding, so 09:05:03
        ' appears as "9:5:3".
        MAILARR(0) = sCalc & vbCrLf & "Date:" & Today.Date & "      Time:" & Hour(TimeOfDay) & ":" & Minute(TimeOfDay) & ":" & Second(TimeOfDay) & vbCrLf
        ' Odd entries hold a bare vbCr, which acts as a spacer between the labelled lines when the
        ' array is written one entry per line.
        MAILARR(1) = vbCr
        MAILARR(2) = "Inputs :---------" & vbCrLf
        MAILARR(3) = vbCr

        Select Case staticname
            Case 858
                MAILARR(4) = lblValues1.Text & " = " & txtValues0.Text & vbCrLf
                MAILARR(5) = vbCr
                MAILARR(6) = lblValues2.Text & " = " & txtValues1.Text & vbCrLf
                MAILARR(7) = vbCr
                MAILARR(8) = lblValues3.Text & " = " & txtValues2.Text & vbCrLf
                MAILARR(9) = vbCr
                MAILARR(10) = "Outputs :---------" & vbCrLf
                MAILARR(11) = vbCr
                ' In case 858, each output line puts two values under one label, each on its own
                ' line starting with " = ".
                MAILARR(12) = lblValO1.Text & " = " & txtValOP0.Text & vbCrLf & " = " & txtValOP1.Text & vbCrLf
                MAILARR(13) = vbCr
                MAILARR(14) = lblValO2.Text & " = " & txtValOP2.Text & vbCrLf & " = " & txtValOP3.Text & vbCrLf

            Case 860
                MAILARR(4) = lblValues1.Text & " = " & cboval0.Text & vbCrLf
                MAILARR(5) = vbCr
                MAILARR(6) = lblValues2.Text & " = " & cboval1.Text & vbCrLf
                MAILARR(7) = vbCr
                MAILARR(8) = lblValues3.Text & " = " & txtValues0.Text & vbCrLf
                MAILARR(9) = vbCr
                MAILARR(10) = lblValues4.Text & " = " & txtValues1.Text & vbCrLf
                MAILARR(11) = vbCr
                MAILARR(12) = lblValues5.Text & " = " & txtValues2.Text & vbCrLf
                MAILARR(13) = vbCr
                MAILARR(14) = "Outputs :---------" & vbCrLf
                MAILARR(15) = vbCr
                MAILARR(16) = lblValO1.Text & " = " & txtValOP0.Text & vbCrLf

            Case 861
                MAILARR(4) = lblValues1.Text & " = " & cboval0.Text & vbCrLf
                MAILARR(5) = vbCr
                MAILARR(6) = lblValues2.Text & " = " & cboval1.Text & vbCrLf
                MAILARR(7) = vbCr
                MAILARR(8) = lblValues3.Text & " = " & txtValues0.Text & vbCrLf
                MAILARR(9) = vbCr
                MAILARR(10) = lblValues4.Text & " = " & txtValues1.Text & vbCrLf
                MAILARR(11) = vbCr
                MAILARR(12) = lblValues5.Text & " = " & txtValues2.Text & vbCrLf
                MAILARR(13) = vbCr
                MAILARR(14) = lblValues6.Text & " = " & txtValues3.Text & vbCrLf
                MAILARR(15) = vbCr
                MAILARR(16) = "Outputs :---------" & vbCrLf
                MAILARR(17) = vbCr
                MAILARR(18) = lblValO1.Text & " = " & txtValOP0.Text & vbCrLf

            Case 862
                MAILARR(4) = lblValues1.Text & " = " & cboval0.Text & vbCrLf
                MAILARR(5) = vbCr
                MAILARR(6) = lblValues2.Text & " = " & txtValues0.Text & vbCrLf
                MAILARR(7) = vbCr
                MAILARR(8) = lblValues3.Text & " = " & txtValues1.Text & vbCrLf
                MAILARR(9) = vbCr
                MAILARR(10) = "Outputs :---------" & vbCrLf
                MAILARR(11) = vbCr
                MAILARR(12) = lblValO1.Text & " = " & txtValOP0.Text & vbCrLf
                MAILARR(13) = vbCr
                MAILARR(14) = lblValO2.Text & " = " & txtValOP1.Text & vbCrLf

            Case 863
                MAILARR(4) = lblValues1.Text & " = " & cboval0.Text & vbCrLf
                MAILARR(5) = vbCr
                MAILARR(6) = lblValues2.Text & " = " & txtValues0.Text & vbCrLf
                MAILARR(7) = vbCr
                MAILARR(8) = lblValues3.Text & " = " & txtValues1.Text & vbCrLf
                MAILARR(9) = vbCr
                MAILARR(10) = lblValues4.Text & " = " & txtValues2.Text & vbCrLf
                MAILARR(11) = vbCr
                MAILARR(12) = lblValues5.Text & " = " & txtValues3.Text & vbCrLf
                MAILARR(13) = vbCr
                MAILARR(14) = "Outputs :---------" & vbCrLf
                MAILARR(15) = vbCr
                MAILARR(16) = lblValO1.Text & " = " & txtValOP0.Text & vbCrLf

        End Select


        Dim vAns
        ' The found calculator name becomes the suggested file name in TextBox3, which Buttonsave
        ' later uses as the file name.
        vAns = sCalc
        Panelsave.BringToFront()
        TextBox3.Text = vAns
        Panelsave.Visible = True



    End Sub

    ''' <summary>
    ''' Each press adds txtValues0 to the running total in txtValues1, counts the press in rG, and
    ''' keeps a running sum of reciprocals in pres. txtValues2 shows 1 / pres. For example, entering
    ''' 4 twice gives a total of 8, pres = 0.25 + 0.25 = 0.5, and a result of 2. Val turns
    ''' non-numeric text into 0.
    ''' </summary>
    Private Sub but_calc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_calc.Click
        bool_msg = True
        txtValues1.Text = Ans_Format_function(Val(txtValues1.Text) + Val(txtValues0.Text))
        rG = rG + 1
        ' On the first press, pres is rebuilt from the formatted text in txtValues2, so it
        ' reflects whatever rounding Ans_Format_function applied.
        If rG = 1 Then
            txtValues2.Text = Ans_Format_function(Val(txtValues0.Text))
            pres = 1 / Val(txtValues2.Text)
        Else
            Dim dtval As Double
            dtval = pres + 1 / Val(txtValues0.Text)
            pres = Val(dtval)
            txtValues2.Text = Ans_Format_function(1 / dtval)
        End If
    End Sub

    ''' <summary>
    ''' Builds a fixed report with one input and two outputs: the running total and the
    ''' reciprocal-sum result. It fills the Panel_save path (TextBox_3 and Button_save) instead of
    ''' Panelsave.
    ''' </summary>
    Private Sub but_save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_save.Click
        Dim i As Integer
        bool_msg = True
        Dim asminfo As System.Reflection.Assembly

        Dim name As String = registry.gp_nm & ".txt"

        Dim fullname As String = "EngCalc" & "." & name
        asminfo = System.Reflection.Assembly.GetExecutingAssembly()
        Dim sfile As New IO.StreamReader(asminfo.GetManifestResourceStream(fullname))

        Dim ssub
        Dim Line As String
        Dim sCalc As String

        Line = sfile.ReadLine()
        While Line <> ""

            Dim words() As String = Line.Split("@")

            If words(2) = registry.CalculatorNm Then
                sCalc = words(2)
            End If
            Line = sfile.ReadLine()
        End While
        sfile.Close()

        tempx = 34
        ReDim MAILARR(tempx)
        MAILARR(0) = sCalc & vbCrLf & "Date:" & Today.Date & "      Time:" & Hour(TimeOfDay) & ":" & Minute(TimeOfDay) & ":" & Second(TimeOfDay) & vbCrLf
        MAILARR(1) = vbCr
        MAILARR(2) = "Inputs :---------" & vbCrLf
        MAILARR(3) = vbCr
        MAILARR(4) = lblValues1.Text & " = " & txtValues0.Text & vbCrLf
        MAILARR(5) = vbCr
        MAILARR(6) = "Outputs :---------" & vbCrLf
        MAILARR(7) = vbCr
        MAILARR(8) = lblValues2.Text & " = " & txtValues1.Text & vbCrLf
        MAILARR(9) = vbCr
        MAILARR(10) = lblValues3.Text & " = " & txtValues2.Text & vbCrLf
        Dim vAns
        vAns = sCalc
        Panel_save.BringToFront()
        TextBox_3.Text = vAns
        Panel_save.Visible = True


    End Sub

    ''' <summary>
    ''' Clearing rG and pres makes the next but_calc press take the first-press branch again. This
    ''' handler also blanks the second set of fields.
    ''' </summary>
    Private Sub but_clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_clear.Click
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""

        txtValuesN0.Text = ""
        txtValuesN1.Text = ""
        txtValuesN2.Text = ""

        rG = 0
        pres = 0
    End Sub

    ''' <summary>
    ''' Draws a double black border sized for a few exact form sizes; any other size draws nothing.
    ''' And binds tighter than Or, so the third test is true for any one of the five listed height
    ''' and width pairs. Any exception during drawing is ignored.
    ''' </summary>
    Private Sub Panel_save_Paint(ByVal sender As Object, _
                           ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel_save.Paint
        Dim libpen As New Pen(Color.Black)
        Dim igg As Graphics = e.Graphics

        Try
            If (Me.Height = 268) And (Me.Width = 240) Then
                igg.DrawRectangle(libpen, 0, 0, 215, 121)
                igg.DrawRectangle(libpen, 1, 1, 213, 119)
            ElseIf (Me.Height = 188) And (Me.Width = 320) Then
                igg.DrawRectangle(libpen, 0, 0, 259, 109)
                igg.DrawRectangle(libpen, 1, 1, 257, 107)

            ElseIf (Me.Height = 240) And (Me.Width = 240) Or (Me.Height = 240) And (Me.Width = 188) Or (Me.Height = 188) And (Me.Width = 240) Or (Me.Height = 214) And (Me.Width = 240) Or (Me.Height = 240) And (Me.Width = 214) Then
                igg.DrawRectangle(libpen, 0, 0, 201, 85)
                igg.DrawRectangle(libpen, 1, 1, 199, 83)

            End If
            libpen.Dispose()

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Appends to the file because of the True argument, so saving twice under one name adds a
    ''' second report to its end. The entries written, 0 to tempx, come from whichever report
    ''' handler ran last.
    ''' </summary>
    Private Sub Button_save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_save.Click

        Dim vAnsFile = TextBox_3.Text

        Dim ofile As IO.StreamWriter
        Try
            ofile = New IO.StreamWriter("\My Documents\" & vAnsFile & ".txt", True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End Try

        ' The loop variable i is not declared here; it depends on Option Strict Off and on how the
        ' rest of the class is compiled.
        For i = 0 To tempx
            ofile.WriteLine(MAILARR(i))
        Next

        Panel_save.Visible = False
        ' The message box is shown while the writer is still open, so the file is closed only
        ' after the user dismisses it.
        MsgBox("File Saved As \My Documents\" & vAnsFile & ".txt", MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
        ofile.Close()
    End Sub

    ''' <summary>
    ''' Only hides the panel; MAILARR and tempx keep the report that was built.
    ''' </summary>
    Private Sub Button_cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_cancel.Click
        Panel_save.Visible = False
    End Sub

    ''' <summary>
    ''' Both inputs must be non-empty and numeric before computing val0 * val1 / (val0 - val1). For
    ''' example, 6 and 3 give 18 / 3 = 6. Equal inputs divide by zero, which yields Infinity, or NaN
    ''' when both are 0, under Double arithmetic.
    ''' </summary>
    Private Sub but_calc1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_calc1.Click
        bool_msg = True
        Dim val0, val1, val2 As Double
        ' Comparing a String to Nothing is also true for "", so an empty box stops here before the
        ' IsNumeric check.
        If txtValuesN0.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If
        If (IsNumeric(txtValuesN0.Text) = False) Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        Else
            val0 = CType(txtValuesN0.Text, Double)
        End If

        If txtValuesN1.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If
        If (IsNumeric(txtValuesN1.Text) = False) Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        Else
            val1 = CType(txtValuesN1.Text, Double)
        End If
        txtValuesN2.Text = Ans_Format_function(val0 * val1 / (val0 - val1))

    End Sub

    ''' <summary>
    ''' Builds the report for the N fields: two inputs and one output. It uses the Panelsave path,
    ''' the same one MenuItem2 uses.
    ''' </summary>
    Private Sub but_save1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_save1.Click
        Dim i As Integer
        bool_msg = True
        Dim asminfo As System.Reflection.Assembly

        Dim name As String = registry.gp_nm & ".txt"

        Dim fullname As String = "EngCalc" & "." & name
        asminfo = System.Reflection.Assembly.GetExecutingAssembly()
        Dim sfile As New IO.StreamReader(asminfo.GetManifestResourceStream(fullname))

        Dim ssub
        Dim Line As String
        Dim sCalc As String

        Line = sfile.ReadLine()
        While Line <> ""

            Dim words() As String = Line.Split("@")

            If words(2) = registry.CalculatorNm Then
                sCalc = words(2)
            End If
            Line = sfile.ReadLine()
        End While
        sfile.Close()

        tempx = 34
        ReDim MAILARR(tempx)
        MAILARR(0) = sCalc & vbCrLf & "Date:" & Today.Date & "      Time:" & Hour(TimeOfDay) & ":" & Minute(TimeOfDay) & ":" & Second(TimeOfDay) & vbCrLf
        MAILARR(1) = vbCr
        MAILARR(2) = "Inputs :---------" & vbCrLf
        MAILARR(3) = vbCr
        MAILARR(4) = lblValuesN1.Text & " = " & txtValuesN0.Text & vbCrLf
        MAILARR(5) = vbCr
        MAILARR(6) = lblValuesN2.Text & " = " & txtValuesN1.Text & vbCrLf
        MAILARR(7) = vbCr
        MAILARR(8) = "Outputs :---------" & vbCrLf
        MAILARR(9) = vbCr
        MAILARR(10) = lblValuesN3.Text & " = " & txtValuesN2.Text & vbCrLf

        Dim vAns
        vAns = sCalc
        Panelsave.BringToFront()
        TextBox3.Text = vAns
        Panelsave.Visible = True

    End Sub

    ''' <summary>
    ''' Unlike but_clear, this leaves rG and pres untouched, so the running calculation in the first
    ''' set of fields carries on.
    ''' </summary>
    Private Sub but_clear1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_clear1.Click
        txtValuesN0.Text = ""
        txtValuesN1.Text = ""
        txtValuesN2.Text = ""
    End Sub

    ''' <summary>
    ''' Same border drawing as Panel_save_Paint, for the Panelsave panel.
    ''' </summary>
    Private Sub Panelsave_Paint(ByVal sender As Object, _
                           ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panelsave.Paint
        Dim libpen As New Pen(Color.Black)
        Dim igg As Graphics = e.Graphics

        Try
            If (Me.Height = 268) And (Me.Width = 240) Then
                igg.DrawRectangle(libpen, 0, 0, 215, 121)
                igg.DrawRectangle(libpen, 1, 1, 213, 119)
            ElseIf (Me.Height = 188) And (Me.Width = 320) Then
                igg.DrawRectangle(libpen, 0, 0, 259, 109)
                igg.DrawRectangle(libpen, 1, 1, 257, 107)

            ElseIf (Me.Height = 240) And (Me.Width = 240) Or (Me.Height = 240) And (Me.Width = 188) Or (Me.Height = 188) And (Me.Width = 240) Or (Me.Height = 214) And (Me.Width = 240) Or (Me.Height = 240) And (Me.Width = 214) Then
                igg.DrawRectangle(libpen, 0, 0, 201, 85)
                igg.DrawRectangle(libpen, 1, 1, 199, 83)

            End If
            libpen.Dispose()

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Appends MAILARR entries 0 to tempx to the file named in TextBox3. If the file cannot be
    ''' opened, it shows the exception message and leaves the panel visible.
    ''' </summary>
    Private Sub Buttonsave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Buttonsave.Click
        Dim vAnsFile = TextBox3.Text

        Dim ofile As IO.StreamWriter
        Try
            ofile = New IO.StreamWriter("\My Documents\" & vAnsFile & ".txt", True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End Try

        For i = 0 To tempx
            ofile.WriteLine(MAILARR(i))
        Next

        Panelsave.Visible = False
        MsgBox("File Saved As \My Documents\" & vAnsFile & ".txt", MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
        ofile.Close()
    End Sub

    Private Sub Buttoncancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Buttoncancel.Click
        Panelsave.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the options panel and sets the radio buttons from the committed iputpnl_yn_status. Any
    ''' value other than 1 or 2, such as an unset 0, is shown and treated as 1. Setting Checked can
    ''' raise the CheckedChanged handlers, but the explicit assignment of iputpanel_y_n in each
    ''' branch settles the value they leave.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        pnl_options.BringToFront()
        pnl_options.Visible = True
        If iputpnl_yn_status = 1 Then
            option_y.Checked = True
            option_n.Checked = False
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
    ''' Same border drawing as the save panels, applied to the options panel.
    ''' </summary>
    Private Sub pnl_options_Paint(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnl_options.Paint
        Dim libpen As New Pen(Color.Black)
        Dim igg As Graphics = e.Graphics

        Try
            If (Me.Height = 268) And (Me.Width = 240) Then
                igg.DrawRectangle(libpen, 0, 0, 215, 121)
                igg.DrawRectangle(libpen, 1, 1, 213, 119)
            ElseIf (Me.Height = 188) And (Me.Width = 320) Then
                igg.DrawRectangle(libpen, 0, 0, 259, 109)
                igg.DrawRectangle(libpen, 1, 1, 257, 107)

            ElseIf (Me.Height = 240) And (Me.Width = 240) Or (Me.Height = 240) And (Me.Width = 188) Or (Me.Height = 188) And (Me.Width = 240) Or (Me.Height = 214) And (Me.Width = 240) Or (Me.Height = 240) And (Me.Width = 214) Then
                igg.DrawRectangle(libpen, 0, 0, 201, 85)
                igg.DrawRectangle(libpen, 1, 1, 199, 83)

            End If
            libpen.Dispose()

        Catch
        End Try
    End Sub

    Private Sub option_y_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles option_y.CheckedChanged
        ' This runs on any change to option_y.Checked, whether the button becomes checked or
        ' unchecked.
        iputpanel_y_n = 1
    End Sub

    Private Sub option_n_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles option_n.CheckedChanged
        iputpanel_y_n = 2
    End Sub

    Private Sub OptionOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionOK.Click
        ' Only OK copies the value into iputpnl_yn_status, so OptionCan discards any radio button
        ' changes made while the panel was open.
        iputpnl_yn_status = iputpanel_y_n
        pnl_options.Visible = False
    End Sub


    Private Sub OptionCan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionCan.Click
        pnl_options.Visible = False
    End Sub

    ''' <summary>
    ''' Works out the value for slot nindex and stores it in uval_converted(nindex) before returning
    ''' it. All the arrays involved must have an element at nindex.
    ''' </summary>
    Public Function fun_uval_converted(ByVal nindex As Integer) As String
        ' A missing unit name on either side, or the same name on both sides, passes the raw text
        ' through unchanged. An empty string counts as missing, because it equals Nothing.
        If arrUnitNamemetnus(nindex) = Nothing Then
            uval_converted(nindex) = arrtxtValues(nindex)

        ElseIf arrUnitNameorig(nindex) = Nothing Then
            uval_converted(nindex) = arrtxtValues(nindex)

        ElseIf arrUnitNamemetnus(nindex) = arrUnitNameorig(nindex) Then
            uval_converted(nindex) = arrtxtValues(nindex)

        ElseIf arrUnitNamemetnus(nindex) = "°C" Or arrUnitNamemetnus(nindex) = "°F" Or arrUnitNamemetnus(nindex) = "°K" Or _
            arrUnitNamemetnus(nindex) = "°R" Then
            'if temp is original value
            If arrUnitNameorig(nindex) = "°C" Or arrUnitNameorig(nindex) = "°F" Or arrUnitNameorig(nindex) = "°K" Or arrUnitNameorig(nindex) = "°R" Then
                'call for temp conversion function
                uval_converted(nindex) = doconvert_temp(CType(arrtxtValues(nindex), Single), arrUnitNamemetnus(nindex), arrUnitNameorig(nindex))
            End If
        Else
            ' For non-temperature units, the text is converted to Double and both unit names and
            ' unit IDs go to DoConvert_mus_orig. Text that cannot be converted to Double throws
            ' here.
            uval_converted(nindex) = DoConvert_mus_orig(CType(arrtxtValues(nindex), Double), arrUnitNamemetnus(nindex), arrUnitNameorig(nindex), arrUnitIDmetnus(nindex), arrUnitIDorig(nindex))

        End If
        ' When the first unit is a temperature but the second is not, no branch assigns a value,
        ' so the function returns whatever uval_converted(nindex) already held.
        Return uval_converted(nindex)

    End Function
End Class

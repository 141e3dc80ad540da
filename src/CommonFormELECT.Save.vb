' Handlers for an engineering-calculator form that run two small calculations, build a plain-text
' report of labelled input and output values, and append that report to a text file. The report
' lives in the shared MAILARR array, and tempx holds its top index. MenuItem2_Click or
' but_save_Click fills both, then shows a save panel with the calculator name as the default file
' name. Button_save_Click later writes MAILARR(0) to MAILARR(tempx), so one of those builders must
' run before it. but_calc_Click keeps a running state in rG and pres across clicks, and
' but_clear_Click resets that state.
Partial Public Class CommonFormELECT
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region
    ''' <summary>
    ''' Builds a report whose layout is chosen by the staticname code, then shows Panelsave with
    ''' TextBox3 set to the calculator name. An unrecognised code leaves only the header entries 0
    ''' to 3 filled.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        bool_msg = True
        Dim tt, rp As String
        Dim aTempStr As String
        Dim bTempAry() As String
        Dim bReader As System.IO.StreamReader
        Dim bAssembly As System.Reflection.Assembly
        Dim file_nm As String = gp_nm + ".txt"
        ' The resource name is "EngCalc." plus gp_nm plus ".txt", so gp_nm must name a text file
        ' embedded in the assembly; if none matches, the stream is Nothing and the StreamReader
        ' constructor throws.
        Dim theAssemblyString As String = String.Concat("EngCalc.", file_nm)
        Dim theResource As System.IO.Stream
        Dim iff As Integer
        bAssembly = System.Reflection.Assembly.GetExecutingAssembly()
        theResource = bAssembly.GetManifestResourceStream(theAssemblyString)
        bReader = New System.IO.StreamReader(theResource)
        aTempStr = bReader.ReadLine()
        ' The loop ends at the first empty line or at end of stream, because VB string comparison
        ' treats the Nothing that ReadLine returns at the end the same as "".
        Do While aTempStr <> ""
            ' Each line is split on "@" and field index 2 is compared with CalculatorNm, so a line
            ' with fewer than three fields raises an IndexOutOfRangeException; tt ends up equal to
            ' CalculatorNm if some line matches and stays Nothing otherwise.
            bTempAry = aTempStr.Split("@")
            If bTempAry(2) = CalculatorNm Then
                tt = bTempAry(2)
            End If
            aTempStr = bReader.ReadLine()
        Loop
        bReader.Close()
        tempx = 34                  'No. of Elements
        ' ReDim without Preserve discards any earlier report and gives 35 empty slots, indexes 0
        ' to 34; index 34 is the largest any layout below writes.
        ReDim MAILARR(tempx)        'Array Declaration using tempx
        ' Header line of name, date and time; hour, minute and second are not zero-padded, so
        ' 9:05:07 appears as 9:5:7.
        MAILARR(0) = tt + (vbNewLine + "Date:" + (Today.Date) + "      Time:" + CStr(Hour(TimeOfDay)) + ":" + CStr(Minute(TimeOfDay)) + ":" + CStr(Second(TimeOfDay)) + vbNewLine)
        ' Odd indexes hold a bare carriage return, so each labelled line is followed by an extra
        ' break when the array is written out line by line.
        MAILARR(1) = Chr(13)

        MAILARR(2) = ("Inputs :---------" + vbNewLine)
        MAILARR(3) = Chr(13)
        ' Each branch pairs the visible labels with the combo boxes and text boxes that the
        ' calculator identified by this code uses, placing the Outputs heading after the last
        ' input.
        rp = staticname
        If rp = CStr(444) Then
            MAILARR(4) = lblValues1.Text + " = " + cboval0.Text + vbNewLine
            MAILARR(5) = Chr(13)
            MAILARR(6) = lblValues2.Text + " = " + cboval1.Text + vbNewLine
            MAILARR(7) = Chr(13)
            MAILARR(8) = lblValues3.Text + " = " + cboval2.Text + vbNewLine
            MAILARR(9) = Chr(13)
            MAILARR(10) = lblValues4.Text + " = " + txtValues0.Text + vbNewLine
            MAILARR(11) = Chr(13)
            MAILARR(12) = lblValues5.Text + " = " + txtValues1.Text + vbNewLine
            MAILARR(13) = Chr(13)
            MAILARR(14) = ("Outputs :---------" + vbNewLine)
            MAILARR(15) = Chr(13)
            MAILARR(16) = lblValO1.Text + " = " + txtValOP0.Text + vbNewLine
            MAILARR(17) = Chr(13)
            MAILARR(18) = lblValO2.Text + " = " + txtValOP1.Text + vbNewLine
            MAILARR(19) = Chr(13)
            MAILARR(20) = lblValO3.Text + " = " + txtValOP2.Text + vbNewLine
            MAILARR(21) = Chr(13)
            MAILARR(22) = lblValO4.Text + " = " + txtValOP3.Text + vbNewLine
        ElseIf rp = CStr(446) Then
            MAILARR(4) = lblValues1.Text + " = " + cboval0.Text + vbNewLine
            MAILARR(5) = Chr(13)
            MAILARR(6) = lblValues2.Text + " = " + cboval1.Text + vbNewLine
            MAILARR(7) = Chr(13)
            MAILARR(8) = lblValues3.Text + " = " + cboval2.Text + vbNewLine
            MAILARR(9) = Chr(13)
            MAILARR(10) = lblValues4.Text + " = " + cboval3.Text + vbNewLine
            MAILARR(11) = Chr(13)
            MAILARR(12) = lblValues5.Text + " = " + cboval4.Text + vbNewLine
            MAILARR(13) = Chr(13)
            MAILARR(14) = lblValues6.Text + " = " + txtValues0.Text + vbNewLine
            MAILARR(15) = Chr(13)
            MAILARR(16) = lblValues7.Text + " = " + cboval5.Text + vbNewLine
            MAILARR(17) = Chr(13)
            MAILARR(18) = ("Outputs :---------" + vbNewLine)
            MAILARR(19) = Chr(13)
            MAILARR(20) = lblValO1.Text + " = " + txtValOP0.Text + vbNewLine
            MAILARR(21) = Chr(13)
            MAILARR(22) = lblValO2.Text + " = " + txtValOP1.Text + vbNewLine
            MAILARR(23) = Chr(13)
            MAILARR(24) = lblValO3.Text + " = " + txtValOP2.Text + vbNewLine
            MAILARR(25) = Chr(13)
            MAILARR(26) = lblValO4.Text + " = " + txtValOP3.Text + vbNewLine
            MAILARR(27) = Chr(13)
            MAILARR(28) = lblValO5.Text + " = " + txtValOP4.Text + vbNewLine
        ElseIf rp = CStr(447) Then
            MAILARR(4) = lblValues1.Text + " = " + txtValues0.Text + vbNewLine
            MAILARR(5) = Chr(13)
            MAILARR(6) = lblValues2.Text + " = " + txtValues1.Text + vbNewLine
            MAILARR(7) = Chr(13)
            MAILARR(8) = lblValues3.Text + " = " + txtValues2.Text + vbNewLine
            MAILARR(9) = Chr(13)
            MAILARR(10) = lblValues4.Text + " = " + txtValues3.Text + vbNewLine
            MAILARR(11) = Chr(13)
            MAILARR(12) = lblValues5.Text + " = " + cboval0.Text + vbNewLine
            MAILARR(13) = Chr(13)
            MAILARR(14) = ("Outputs :---------" + vbNewLine)
            MAILARR(15) = Chr(13)
            MAILARR(16) = lblValO1.Text + " = " + txtValOP0.Text + vbNewLine
            MAILARR(17) = Chr(13)
            MAILARR(18) = lblValO2.Text + " = " + txtValOP1.Text + vbNewLine
            MAILARR(19) = Chr(13)
            MAILARR(20) = lblValO3.Text + " = " + txtValOP2.Text + vbNewLine
        ElseIf rp = CStr(448) Then
            MAILARR(4) = lblValues1.Text + " = " + cboval0.Text + vbNewLine
            MAILARR(5) = Chr(13)
            MAILARR(6) = lblValues2.Text + " = " + cboval1.Text + vbNewLine
            MAILARR(7) = Chr(13)
            MAILARR(8) = lblValues3.Text + " = " + cboval2.Text + vbNewLine
            MAILARR(9) = Chr(13)
            MAILARR(10) = lblValues4.Text + " = " + cboval3.Text + vbNewLine
            MAILARR(11) = Chr(13)
            MAILARR(12) = lblValues5.Text + " = " + cboval4.Text + vbNewLine
            MAILARR(13) = Chr(13)
            MAILARR(14) = lblValues6.Text + " = " + txtValues0.Text + vbNewLine
            MAILARR(15) = Chr(13)
            MAILARR(16) = lblValues7.Text + " = " + cboval5.Text + vbNewLine
            MAILARR(17) = Chr(13)
            MAILARR(18) = lblValues8.Text + " = " + cboval6.Text + vbNewLine
            MAILARR(19) = Chr(13)
            MAILARR(20) = lblValues9.Text + " = " + cboval7.Text + vbNewLine
            MAILARR(21) = Chr(13)
            MAILARR(22) = ("Outputs :---------" + vbNewLine)
            MAILARR(23) = Chr(13)
            MAILARR(24) = lblValO1.Text + " = " + txtValOP0.Text + vbNewLine
            MAILARR(25) = Chr(13)
            MAILARR(26) = lblValO2.Text + " = " + txtValOP1.Text + vbNewLine
            MAILARR(27) = Chr(13)
            MAILARR(28) = lblValO3.Text + " = " + txtValOP2.Text + vbNewLine
            MAILARR(29) = Chr(13)
            MAILARR(30) = lblValO4.Text + " = " + txtValOP3.Text + vbNewLine
            MAILARR(31) = Chr(13)
            MAILARR(32) = lblValO5.Text + " = " + txtValOP4.Text + vbNewLine
            MAILARR(33) = Chr(13)
            MAILARR(34) = lblValO6.Text + " = " + txtValOP5.Text + vbNewLine

        ElseIf rp = CStr(449) Then
            MAILARR(4) = lblValues1.Text + " = " + txtValues0.Text + vbNewLine
            MAILARR(5) = Chr(13)
            MAILARR(6) = lblValues2.Text + " = " + cboval0.Text + vbNewLine
            MAILARR(7) = Chr(13)
            MAILARR(8) = lblValues3.Text + " = " + cboval1.Text + vbNewLine
            MAILARR(9) = Chr(13)
            MAILARR(10) = lblValues4.Text + " = " + cboval2.Text + vbNewLine
            MAILARR(11) = Chr(13)
            MAILARR(12) = ("Outputs :---------" + vbNewLine)
            MAILARR(13) = Chr(13)
            MAILARR(14) = lblValO1.Text + " = " + txtValOP0.Text + vbNewLine
            MAILARR(15) = Chr(13)
            MAILARR(16) = lblValO2.Text + " = " + txtValOP1.Text + vbNewLine
            MAILARR(17) = Chr(13)
            MAILARR(18) = lblValO3.Text + " = " + txtValOP2.Text + vbNewLine
        ElseIf rp = CStr(450) Then
            MAILARR(4) = lblValues1.Text + " = " + cboval0.Text + vbNewLine
            MAILARR(5) = Chr(13)
            MAILARR(6) = lblValues2.Text + " = " + cboval1.Text + vbNewLine
            MAILARR(7) = Chr(13)
            MAILARR(8) = lblValues3.Text + " = " + cboval2.Text + vbNewLine
            MAILARR(9) = Chr(13)
            MAILARR(10) = lblValues4.Text + " = " + cboval3.Text + vbNewLine
            MAILARR(11) = Chr(13)
            MAILARR(12) = lblValues5.Text + " = " + cboval4.Text + vbNewLine
            MAILARR(13) = Chr(13)
            MAILARR(14) = lblValues6.Text + " = " + txtValues0.Text + vbNewLine
            MAILARR(15) = Chr(13)
            MAILARR(16) = lblValues7.Text + " = " + txtValues1.Text + vbNewLine
            MAILARR(17) = Chr(13)
            MAILARR(18) = ("Outputs :---------" + vbNewLine)
            MAILARR(19) = Chr(13)
            MAILARR(20) = lblValO1.Text + " = " + txtValOP0.Text + vbNewLine
        ElseIf rp = CStr(451) Then
            MAILARR(4) = lblValues1.Text + " = " + cboval0.Text + vbNewLine
            MAILARR(5) = Chr(13)
            MAILARR(6) = lblValues2.Text + " = " + txtValues0.Text + vbNewLine
            MAILARR(7) = Chr(13)
            MAILARR(8) = lblValues3.Text + " = " + txtValues1.Text + vbNewLine
            MAILARR(9) = Chr(13)
            MAILARR(10) = lblValues4.Text + " = " + txtValues2.Text + vbNewLine
            MAILARR(11) = Chr(13)
            MAILARR(12) = ("Outputs :---------" + vbNewLine)
            MAILARR(13) = Chr(13)
            MAILARR(14) = lblValO1.Text + " = " + txtValOP0.Text + vbNewLine
            MAILARR(15) = Chr(13)
            MAILARR(16) = lblValO2.Text + " = " + txtValOP1.Text + vbNewLine
            MAILARR(17) = Chr(13)
            MAILARR(18) = lblValO3.Text + " = " + txtValOP2.Text + vbNewLine
            MAILARR(19) = Chr(13)
            MAILARR(20) = lblValO4.Text + " = " + txtValOP3.Text + vbNewLine
        ElseIf rp = CStr(456) Then
            MAILARR(4) = lblValues1.Text + " = " + txtValues0.Text + vbNewLine
            MAILARR(5) = Chr(13)
            MAILARR(6) = ("Outputs :---------" + vbNewLine)
            MAILARR(7) = Chr(13)
            MAILARR(8) = lblValO1.Text + " = " + txtValOP0.Text + vbNewLine
            MAILARR(9) = lblValO2.Text + " = " + txtValOP1.Text + vbNewLine
            MAILARR(10) = lblValO3.Text + " = " + txtValOP2.Text + vbNewLine
            MAILARR(11) = Chr(13)
            MAILARR(12) = lblValO4.Text + " = " + txtValOP3.Text + vbNewLine
            MAILARR(13) = lblValO5.Text + " = " + txtValOP4.Text + vbNewLine
            MAILARR(14) = lblValO6.Text + " = " + txtValOP5.Text + vbNewLine
        End If
        ' The matched calculator name becomes the suggested file name in the save panel.
        aTempStr = tt
        Panelsave.BringToFront()
        TextBox3.Text = CStr(aTempStr)
        Panelsave.Visible = True
    End Sub

    ''' <summary>
    ''' Accumulates values entered one at a time in txtValues0: txtValues1 holds their sum, and
    ''' txtValues2 holds the reciprocal of the sum of reciprocals, with pres carrying that
    ''' reciprocal sum between clicks. Example: entering 6 then 3 gives a sum of 9; the first click
    ''' sets pres to 1/6, the second makes w = 1/6 + 1/3 = 0.5 and shows 1/0.5 = 2.
    ''' </summary>
    Private Sub but_calc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_calc.Click
        bool_msg = True
        txtValues1.Text = Ans_Format_function(Val(txtValues1.Text) + Val(txtValues0.Text))
        rG = rG + 1
        ' On the first entry after a clear, pres is taken from the formatted text in txtValues2,
        ' so any rounding by Ans_Format_function carries into later results.
        If rG = 1 Then
            txtValues2.Text = Ans_Format_function(Val(txtValues0.Text))
            pres = 1 / Val(txtValues2.Text)
        Else
            ' A zero entry makes 1/0 infinite in Double arithmetic, so w and the displayed result
            ' become infinity and 0 respectively rather than raising an error.
            Dim w As Double = pres + (1 / Val(txtValues0.Text))
            pres = Val(w)
            txtValues2.Text = Ans_Format_function(1 / w)

        End If
    End Sub

    ''' <summary>
    ''' Builds a short report for the accumulating calculation: the last entered value under Inputs,
    ''' and the running sum and combined result under Outputs. It then shows Panel_save with
    ''' TextBox_3 preset to the calculator name, which Button_save_Click reads.
    ''' </summary>
    Private Sub but_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_save.Click
        bool_msg = True
        Dim tt As String
        Dim aTempStr As String
        Dim bTempAry() As String
        Dim bReader As System.IO.StreamReader
        Dim bAssembly As System.Reflection.Assembly
        Dim file_nm As String = gp_nm + ".txt"
        Dim theAssemblyString As String = String.Concat("EngCalc.", file_nm)
        Dim theResource As System.IO.Stream

        bAssembly = System.Reflection.Assembly.GetExecutingAssembly()
        theResource = bAssembly.GetManifestResourceStream(theAssemblyString)
        bReader = New System.IO.StreamReader(theResource)
        aTempStr = bReader.ReadLine()
        ' Same resource lookup as in MenuItem2_Click: the loop ends at the first empty line or end
        ' of stream, and tt is Nothing if no line's third field matches CalculatorNm.
        Do While aTempStr <> ""
            bTempAry = aTempStr.Split("@")
            If bTempAry(2) = CalculatorNm Then
                tt = bTempAry(2)
            End If
            aTempStr = bReader.ReadLine()
        Loop
        bReader.Close()
        tempx = 34                  'No. of Elements
        ReDim MAILARR(tempx)        'Array Declaration using tempx
        MAILARR(0) = tt + (vbNewLine + "Date:" + (Today.Date) + "      Time:" + CStr(Hour(TimeOfDay)) + ":" + CStr(Minute(TimeOfDay)) + ":" + CStr(Second(TimeOfDay)) + vbNewLine)
        MAILARR(1) = Chr(13)
        MAILARR(2) = ("Inputs :---------" + vbNewLine)
        MAILARR(3) = Chr(13)
        MAILARR(4) = lblValues1.Text + " = " + txtValues0.Text + vbNewLine
        MAILARR(5) = Chr(13)
        MAILARR(6) = ("Outputs :---------" + vbNewLine)
        MAILARR(7) = Chr(13)
        MAILARR(8) = lblValues2.Text + " = " + txtValues1.Text + vbNewLine
        MAILARR(9) = Chr(13)
        MAILARR(10) = lblValues3.Text + " = " + txtValues2.Text + vbNewLine

        aTempStr = tt
        Panel_save.BringToFront()
        TextBox_3.Text = CStr(aTempStr)
        Panel_save.Visible = True
    End Sub

    ''' <summary>
    ''' Clears every input and output box of both calculations. Resetting rG to 0 makes the next
    ''' but_calc click take the first-entry branch, and resetting pres drops the old reciprocal sum.
    ''' </summary>
    Private Sub but_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_clear.Click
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
    ''' Draws a double black border around the save panel, sized by the form's exact pixel
    ''' dimensions; for any form size not listed, nothing is drawn. Exceptions during drawing are
    ''' swallowed.
    ''' </summary>
    Private Sub Panel_save_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel_save.Paint
        Dim men_p As New Pen(Color.Black)
        Dim e_greph As Graphics = e.Graphics
        Try
            If Me.Height = 268 And Me.Width = 240 Then
                e_greph.DrawRectangle(men_p, 0, 0, 215, 121)
                e_greph.DrawRectangle(men_p, 1, 1, 213, 119)
            ElseIf Me.Height = 188 And Me.Width = 320 Then
                e_greph.DrawRectangle(men_p, 0, 0, 259, 109)
                e_greph.DrawRectangle(men_p, 1, 1, 257, 107)
            ElseIf Me.Height = 240 And Me.Width = 240 Or Me.Height = 240 And Me.Width = 188 Or Me.Height = 188 And Me.Width = 240 Or Me.Height = 214 And Me.Width = 240 Or Me.Height = 240 And Me.Width = 214 Then
                e_greph.DrawRectangle(men_p, 0, 0, 201, 85)
                e_greph.DrawRectangle(men_p, 1, 1, 199, 83)
            End If
            men_p.Dispose()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Appends the current report to a file named from TextBox_3 under \My Documents, then hides
    ''' the panel. If the writer cannot be opened, the exception message is shown and nothing is
    ''' written.
    ''' </summary>
    Private Sub Button_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_save.Click
        bool_msg = True
        Dim tt As Object
        Dim s As System.IO.StreamWriter
        tt = TextBox_3.Text
        Try
            ' The True argument opens the file in append mode, so saving twice under the same name
            ' adds a second report after the first rather than replacing it.
            s = New System.IO.StreamWriter("\My Documents\" & (tt) & ".txt", True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EngCalc- Northwind Labs")
            Exit Sub
        End Try
        ' Writes every slot from 0 to tempx, which is 34 after either builder runs; slots a layout
        ' left unfilled come out as blank lines.
        For i = 0 To tempx
            s.WriteLine(MAILARR(i))
        Next
        Panel_save.Visible = False
        MsgBox("File Saved As \My Documents\" + (tt) + ".txt", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "EngCalc- Northwind Labs")
        s.Close()
    End Sub

    ''' <summary>
    ''' Hides the save panel without writing; MAILARR keeps the built report until the next builder
    ''' call replaces it.
    ''' </summary>
    Private Sub Button_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_cancel.Click
        Panel_save.Visible = False
    End Sub

    ''' <summary>
    ''' Computes A1·A2/(A1−A2) from the two boxes after checking that each is non-empty and numeric,
    ''' showing a message and stopping at the first failed check. Example: 6 and 3 give 18/3 = 6.
    ''' </summary>
    Private Sub but_calc1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_calc1.Click
        bool_msg = True
        Dim A1 As Double

        If txtValuesN0.Text = Nothing Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- Northwind Labs")
        Else
            If Not IsNumeric(txtValuesN0.Text) Then
                MsgBox("Invalid input", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- Northwind Labs")
            Else
                A1 = CDbl(txtValuesN0.Text)
                If txtValuesN1.Text = Nothing Then
                    MsgBox("Please enter a value first", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- Northwind Labs")
                Else
                    If Not IsNumeric(txtValuesN1.Text) Then
                        MsgBox("Invalid input", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- Northwind Labs")
                    Else
                        Dim A2 As Double = CDbl(txtValuesN1.Text)
                        ' Equal inputs make the divisor zero, so Double division yields infinity,
                        ' or NaN when both inputs are 0, and that value is passed to
                        ' Ans_Format_function.
                        txtValuesN2.Text = Ans_Format_function(A1 * A2 / (A1 - A2))
                    End If

                End If
            End If
        End If

    End Sub

End Class

Partial Public Class frm444AUTO
    Inherits System.Windows.Forms.Form
    Dim xxx_tabpage2 As Integer = 0
    ''' <summary>
    ''' A bound of 4 gives five elements, with indexes 0 to 4.
    ''' </summary>
    Dim uval_converted(4) As String
    ''' <summary>
    ''' Auto_809 clears indexes 0 to 3 at the start of each solve. It then fills only the index of
    ''' the solved box before passing that value to Ans_Format_function.
    ''' </summary>
    Dim output_converted(4) As String
    Dim xxx As Integer = 0
    Dim MyParser1 As New clsExpressionParser
    ''' <summary>
    ''' Starts as the text "0", so the first press of the sign key takes the first branch in
    ''' but_ad_Click.
    ''' </summary>
    Dim flap11 As String = 0


#Region " Windows Form Code"
    ''' <summary>
    ''' Construction runs the base Form constructor, then InitializeComponent, which creates
    ''' TextBox1 and the image lists from the form's resources.
    ''' </summary>
    Public Sub New()
        MyBase.New()


        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub


    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm444AUTO))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ImList3 = New System.Windows.Forms.ImageList()
        Me.ImListsqok = New System.Windows.Forms.ImageList()
        Me.ImListlanok = New System.Windows.Forms.ImageList()
        Me.ImList2p = New System.Windows.Forms.ImageList()
        Me.ImList2 = New System.Windows.Forms.ImageList()
        Me.ImListsq = New System.Windows.Forms.ImageList()
        Me.ImageList1 = New System.Windows.Forms.ImageList()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(248, 4)
        Me.TextBox1.Text = "TextBox1"
        Me.TextBox1.Visible = False
        '
        'ImList3
        '
        Me.ImList3.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ImList3.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.ImList3.ImageSize = New System.Drawing.Size(92, 33)
        '
        'ImListsqok
        '
        Me.ImListsqok.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.ImListsqok.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.ImListsqok.ImageSize = New System.Drawing.Size(89, 23)
        '
        'ImListlanok
        '
        Me.ImListlanok.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.ImListlanok.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.ImListlanok.ImageSize = New System.Drawing.Size(26, 97)
        '
        'ImList2p
        '
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource8"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource9"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource10"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource11"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource12"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource13"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource14"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource15"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource16"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource17"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource18"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource19"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource20"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource21"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource22"), System.Drawing.Image))
        Me.ImList2p.Images.Add(CType(resources.GetObject("resource23"), System.Drawing.Image))
        Me.ImList2p.ImageSize = New System.Drawing.Size(45, 33)
        '
        'ImList2
        '
        Me.ImList2.Images.Add(CType(resources.GetObject("resource24"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource25"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource26"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource27"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource28"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource29"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource30"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource31"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource32"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource33"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource34"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource35"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource36"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource37"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource38"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource39"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource40"), System.Drawing.Image))
        Me.ImList2.Images.Add(CType(resources.GetObject("resource41"), System.Drawing.Image))
        Me.ImList2.ImageSize = New System.Drawing.Size(45, 33)
        '
        'ImListsq
        '
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource42"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource43"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource44"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource45"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource46"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource47"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource48"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource49"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource50"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource51"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource52"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource53"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource54"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource55"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource56"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource57"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource58"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource59"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource60"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource61"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource62"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource63"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource64"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource65"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource66"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource67"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource68"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource69"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource70"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource71"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource72"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource73"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource74"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource75"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource76"), System.Drawing.Image))
        Me.ImListsq.Images.Add(CType(resources.GetObject("resource77"), System.Drawing.Image))
        Me.ImListsq.ImageSize = New System.Drawing.Size(45, 23)
        '
        'ImageList1
        '
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource78"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource79"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource80"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource81"), System.Drawing.Image))
        Me.ImageList1.ImageSize = New System.Drawing.Size(110, 24)
        '
        'frm444AUTO
        '
        Me.Controls.Add(Me.TextBox1)
        Me.MinimizeBox = False

    End Sub


#End Region

    ''' <summary>
    ''' Focus that lands on the title label is passed on to TextBox1, which InitializeComponent
    ''' creates hidden near the top of the form.
    ''' </summary>
    Private Sub lblTitle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTitle.GotFocus
        TextBox1.Focus()
    End Sub

    ' Function handlers for 0 to 9 and constants. DECIMAL(.) numdisplay
    Private Function NumDisplay(ByVal strNV As String)
        ' Focusing txtCommon first puts the insertion into the keypad box and not into whichever
        ' control last had focus.
        txtCommon.Focus()
        ' The text goes in at the caret and replaces any selection instead of being added at the
        ' end.
        txtCommon.SelectedText = strNV
    End Function

    ' Function handlers BCSP( backspace)      numdisplaybs()
    Private Function MidValBS(ByVal strTxtVal As String) As String
        ' The test uses the trimmed length but the cut uses the untrimmed text, so "5 " loses only
        ' its trailing space and becomes "5".
        If Len(Trim(strTxtVal)) > 0 Then

            ' This drops the last character, so "12.5" becomes "12.". Empty or all-blank text
            ' returns Nothing, which leaves txtCommon empty.
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)
        End If
    End Function

    Private Sub but_dec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_dec.Click
        NumDisplay(decimalSeparator)
    End Sub

    ''' <summary>
    ''' One press inserts two zeros at the caret.
    ''' </summary>
    Private Sub but_00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_00.Click
        NumDisplay("00")
    End Sub

    Private Sub but_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_0.Click
        NumDisplay("0")
    End Sub

    Private Sub but_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_1.Click
        NumDisplay("1")
    End Sub

    Private Sub but_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_2.Click
        NumDisplay("2")
    End Sub

    Private Sub but_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_3.Click
        NumDisplay("3")
    End Sub

    Private Sub but_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_4.Click
        NumDisplay("4")
    End Sub

    Private Sub but_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_5.Click
        NumDisplay("5")
    End Sub

    Private Sub but_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_6.Click
        NumDisplay("6")
    End Sub

    Private Sub but_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_7.Click
        NumDisplay("7")
    End Sub

    Private Sub but_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_8.Click
        NumDisplay("8")
    End Sub

    Private Sub but_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_9.Click
        NumDisplay("9")
    End Sub

    Private Sub but_ad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ad.Click
        ' Only a non-empty numeric entry is negated. An empty or non-numeric entry shows a message
        ' and is left unchanged.
        If txtCommon.Text = vbNullString Then
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
        ElseIf IsNumeric(txtCommon.Text) = False Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
        Else

            ' The sign key always negates the value, so flap11 only flips between 0 and 1 on each
            ' press and does not record whether the text is negative. flap11 is a String holding
            ' "0" or "1", so CDbl turns it back into a number for the test.
            If CDbl(flap11) = 0 Then
                ' The Double goes back into the box as text, so "5.50" becomes "-5.5".
                txtCommon.Text = -1 * CDbl(txtCommon.Text)
                flap11 = 1

            ElseIf CDbl(flap11) = 1 Then
                ' Both branches apply the same negation, so two presses turn 5.5 into -5.5 and
                ' back into 5.5.
                txtCommon.Text = -1 * CDbl(txtCommon.Text)
                flap11 = 0
            End If


        End If
    End Sub

    Private Sub but_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_e.Click
        ' The constant is built with the same separator the decimal key inserts, so it matches
        ' what the user would type.
        NumDisplay("2" & decimalSeparator & "71828182845904")
    End Sub

    Private Sub but_pi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_pi.Click
        NumDisplay("3" & decimalSeparator & "141592654")
    End Sub

    Private Sub but_bcsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_bcsp.Click
        ' Backspace removes the last character of the whole text, wherever NumDisplay's caret
        ' insertion left the caret.
        txtCommon.Text = MidValBS(txtCommon.Text)
    End Sub

    ''' <summary>
    ''' Three OK buttons share one commit path, so any change to how keypad text is copied back
    ''' belongs in inputpanel_ok_false.
    ''' </summary>
    Private Sub butpot_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butpot_ok.Click
        inputpanel_ok_false()
    End Sub

    Private Sub butlan_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butlan_ok.Click
        inputpanel_ok_false()
    End Sub

    Private Sub but_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        inputpanel_ok_false()
    End Sub

    ''' <summary>
    ''' This copies the keypad text into the field chosen by txt_input_id and then hides the keypad.
    ''' An id outside 1 to 4 copies nothing but still hides it.
    ''' </summary>
    Sub inputpanel_ok_false()

        ' txt_input_id is set by the txtValuesN_GotFocus handlers, so it holds the number of the
        ' box that last took focus.
        If txt_input_id = 1 Then
            txtValues1.Text = txtCommon.Text
        ElseIf txt_input_id = 2 Then
            txtValues2.Text = txtCommon.Text
        ElseIf txt_input_id = 3 Then
            txtValues3.Text = txtCommon.Text
        ElseIf txt_input_id = 4 Then
            txtValues4.Text = txtCommon.Text
        End If
        Pnlkeybrdnew.Visible = False
    End Sub

    ''' <summary>
    ''' Cancel hides the keypad without copying txtCommon back. A field that has a value is shown in
    ''' lblTitle as "label = value".
    ''' </summary>
    Private Sub but_c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_c.Click
        If txt_input_id = 1 Then

            If Len(txtValues1.Text) > 0 Then
                lblTitle.Text = lblvalues1.Text & " = " & txtValues1.Text
                txtValues1.Text = txtValues1.Text
                Pnlkeybrdnew.Visible = False
            Else
                ' An empty field only hides the keypad and leaves lblTitle as it was.
                Pnlkeybrdnew.Visible = False
            End If
        End If

        ' The four ids are tested with separate Ifs, but txt_input_id holds one value, so at most
        ' one block runs.
        If txt_input_id = 2 Then

            If Len(txtValues2.Text) > 0 Then
                lblTitle.Text = lblvalues2.Text & " = " & txtValues2.Text
                txtValues2.Text = txtValues2.Text
                Pnlkeybrdnew.Visible = False
            Else
                Pnlkeybrdnew.Visible = False
            End If
        End If

        If txt_input_id = 3 Then

            If Len(txtValues3.Text) > 0 Then
                lblTitle.Text = lblvalues3.Text & " = " & txtValues3.Text
                txtValues3.Text = txtValues3.Text
                Pnlkeybrdnew.Visible = False
            Else
                Pnlkeybrdnew.Visible = False
            End If



        End If
        If txt_input_id = 4 Then
            If Len(txtValues4.Text) > 0 Then
                lblTitle.Text = lblvalues4.Text & " = " & txtValues4.Text
                txtValues4.Text = txtValues4.Text
                Pnlkeybrdnew.Visible = False
            Else
                Pnlkeybrdnew.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the active field is cleared, together with the title and the keypad text. The other
    ''' three fields keep their values.
    ''' </summary>
    Public Sub clear_textboxes()

        If txt_input_id = 1 Then
            txtValues1.Text = ""
        ElseIf txt_input_id = 2 Then
            txtValues2.Text = ""
        ElseIf txt_input_id = 3 Then
            txtValues3.Text = ""
        ElseIf txt_input_id = 4 Then
            txtValues4.Text = ""
        End If

        lblTitle.Text = ""
        txtCommon.Text = ""

    End Sub

    ''' <summary>
    ''' Clear acts only on the field that last took focus and does not change whether the keypad is
    ''' visible.
    ''' </summary>
    Private Sub but_clr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_clr.Click
        clear_textboxes()
        lblTitle.Text = ""
    End Sub

    ''' <summary>
    ''' This records the active field for the OK, cancel and clear handlers. The keypad opens only
    ''' when iputpanel_y_n is 1.
    ''' </summary>
    Private Sub txtValues1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.GotFocus
        ' bytCntrIndex1 and txt_input_id both receive the field number; the handlers shown here
        ' read only txt_input_id.
        bytCntrIndex1 = 1
        lblTitle.Text = ""
        txt_input_id = 1
        ' Any other value of iputpanel_y_n leaves the keypad closed, but the field still becomes
        ' the active one for OK, cancel and clear.
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then

        End If
    End Sub

    Private Sub txtValues2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.GotFocus
        ' Same steps as txtValues1_GotFocus, with field number 2.
        bytCntrIndex1 = 2
        lblTitle.Text = ""
        txt_input_id = 2
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then

        End If
    End Sub

    Private Sub txtValues3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.GotFocus
        ' Same steps as txtValues1_GotFocus, with field number 3.
        bytCntrIndex1 = 3
        lblTitle.Text = ""
        txt_input_id = 3
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then

        End If
    End Sub

    Private Sub txtValues4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues4.GotFocus
        ' Same steps as txtValues1_GotFocus, with field number 4.
        bytCntrIndex1 = 4
        lblTitle.Text = ""
        txt_input_id = 4
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub

    ''' <summary>
    ''' This resets all four input fields, strnum and cnv1 to cnv4, whichever field is active.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' An empty strnum makes Auto_809 read the four boxes directly instead of cnv1 to cnv4.
        strnum = vbNullString
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValues3.Text = ""
        txtValues4.Text = ""


        ' Clearing cnv1 to cnv4 keeps old values from replacing box text if strnum is later set
        ' again.
        cnv1 = Nothing
        cnv2 = Nothing
        cnv3 = Nothing
        cnv4 = Nothing
    End Sub
    ''' <summary>
    ''' Auto_809 passes its reverse-converted answer here before writing it into the solved box.
    ''' Ans_prefer chooses among scientific, fixed or raw output, and DecPoint sets the number of
    ''' decimal places.
    ''' </summary>
    Public Function Ans_Format_function(ByVal str As String) As String
        Dim dblValue As Double
        Dim fff As Integer
        ' fff saves DecPoint, which is written back just before the return, so DecPoint ends the
        ' call with the value it started with.
        fff = DecPoint
        Dim nfi As System.Globalization.NumberFormatInfo
        Dim exp_True_false As Boolean
        ' CDbl throws if str is not numeric, before any formatting is done.
        dblValue = CDbl(str)


        Dim _CultureInfo As System.Globalization.CultureInfo

        Dim Rval As String

        ' A fixed en-US culture with no user overrides keeps "." as the decimal point whatever the
        ' device settings are.
        _CultureInfo = New System.Globalization.CultureInfo("en-US", False)

        nfi = _CultureInfo.NumberFormat
        ' NumberDecimalDigits affects only the "F" path. The exponent path takes DecPoint straight
        ' from its format string, and the Ans_prefer 2 path uses neither.
        nfi.NumberDecimalDigits = DecPoint
        ' An empty group separator means "F" output never has thousands separators, so 1234567.5
        ' with DecPoint 2 gives "1234567.50".
        nfi.NumberGroupSeparator = ""


        ' Ans_prefer 2 ignores DecPoint entirely, so its output width stays fixed whatever the
        ' decimal setting is.
        If Ans_prefer = 2 Then

            ' With no precision, "E" gives six decimal places, so 12345 becomes "1.234500E+004".
            Rval = dblValue.ToString("E")
        ElseIf Ans_prefer = 1 Then
            ' The default string form uses exponent notation for very large or small values, so
            ' such values stay in E notation here. With DecPoint 3, 1E-20 becomes "1.000E-020".
            If InStr(CStr(dblValue), "E") <> 0 Then

                Rval = dblValue.ToString("E" & DecPoint)

            Else

                ' "F" takes its decimal places from nfi.NumberDecimalDigits and uses no group
                ' separator, so with DecPoint 3, 1234.5 becomes "1234.500".
                Rval = dblValue.ToString("F", nfi)

            End If
        ElseIf Ans_prefer = 3 Then
            ' Raw mode returns the input text as it came in. Any Ans_prefer other than 1, 2 or 3
            ' returns Nothing.
            Rval = str
        End If


        DecPoint = fff
        ' Rval is Nothing when no Ans_prefer branch matched, and the callers write that into the
        ' text box.
        Return Rval

    End Function

End Class

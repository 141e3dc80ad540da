Partial Public Class frm444ELECT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The form is fully built by InitializeComponent before the constructor returns, and the
    ''' constructor does nothing beyond that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Disposal goes straight to the base Form, with no clean-up of its own added here.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm444ELECT))
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ImList3 = New System.Windows.Forms.ImageList
        Me.ImListsqok = New System.Windows.Forms.ImageList
        Me.ImListlanok = New System.Windows.Forms.ImageList
        Me.ImList2p = New System.Windows.Forms.ImageList
        Me.ImList2 = New System.Windows.Forms.ImageList
        Me.ImListsq = New System.Windows.Forms.ImageList
        Me.ImageList1 = New System.Windows.Forms.ImageList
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
        'frm444Elect
        '
        Me.Controls.Add(Me.TextBox1)
        Me.MinimizeBox = False

    End Sub

#End Region

#Region "Special Functions"

    Dim xxx_tabpage2 As Integer = 0

    ''' <summary>
    ''' Each array has five elements, indexed 0 to 4.
    ''' </summary>
    Dim uval_converted(4) As String
    Dim output_converted(4) As String
    Dim xxx As Integer = 0
    Dim flap11 As String = 0
    ''' <summary>
    ''' One parser instance is created along with the form and then kept for the form's whole life.
    ''' </summary>
    Dim MyParser1 As New clsExpressionParser

    ''' <summary>
    ''' Focus is passed on to TextBox1 so the title label never keeps it.
    ''' </summary>
    Private Sub lblTitle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTitle.GotFocus
        TextBox1.Focus()
    End Sub

#Region "Input Panel"
#Region "INputPanel Functions"

    ''' <summary>
    ''' Focus has to come first so that SelectedText inserts at the caret of txtCommon, replacing
    ''' any selected text.
    ''' </summary>
    Private Function NumDisplay(ByVal strNV As String)
        txtCommon.Focus()
        ' When txtCommon's whole text is selected, the new characters replace all of it. With
        ' nothing selected they are inserted at the caret, so pressing 1 and then 2 gives "12".
        txtCommon.SelectedText = strNV
    End Function


#End Region
#Region "Numeric Keys"

    ''' <summary>
    ''' This drops the last character. Text that is empty or only spaces returns Nothing, so
    ''' backspace then leaves the entry empty.
    ''' </summary>
    Private Function MidValBS(ByVal strTxtVal As String) As String
        ' Trim is used only for the test. For example, "12 " is not all spaces, so its last
        ' character, the space, is dropped and "12" is returned.
        If Len(Trim(strTxtVal)) > 0 Then
            ' Mid from position 1 for Len minus 1 characters keeps everything but the last
            ' character. For example, "345" gives "34", and a single character gives an empty
            ' string.
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)
        End If
    End Function

    ''' <summary>
    ''' The separator comes from decimalSeparator rather than a fixed ".", so the keypad inserts
    ''' whatever that variable holds.
    ''' </summary>
    Private Sub but_dec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_dec.Click
        NumDisplay(decimalSeparator)
    End Sub

    Private Sub but_00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_00.Click
        NumDisplay("00")
    End Sub

    ''' <summary>
    ''' Each digit key hands its one character to NumDisplay, which focuses txtCommon and inserts
    ''' the character at its caret.
    ''' </summary>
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
        ' In VB, an empty string equals Nothing, so an empty entry is caught here before IsNumeric
        ' runs.
        If txtCommon.Text = Nothing Then
            ' MsgBoxStyle.Critical shows the error icon, and Return leaves txtCommon unchanged.
            MsgBox("Please enter a value first", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Return
        ElseIf Not IsNumeric(txtCommon.Text) Then
            MsgBox("Invalid input", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Return
        End If
        ' Both branches negate the value. flap11 only records whether an odd or even number of
        ' sign changes has happened since it was last reset. It is a String compared with numbers,
        ' so "0" and "1" match 0 and 1.
        If flap11 = 0 Then
            ' CDbl parses with the current culture, and the Double product is turned back into
            ' text on assignment. For example, "2.5" becomes "-2.5", and a second press gives
            ' "2.5" again.
            txtCommon.Text = -1 * CDbl(txtCommon.Text)
            flap11 = 1
        ElseIf flap11 = 1 Then
            txtCommon.Text = -1 * CDbl(txtCommon.Text)
            flap11 = 0
        End If

    End Sub

    Private Sub but_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_e.Click
        ' The constants are inserted with the decimal separator held in decimalSeparator.
        NumDisplay("2" & decimalSeparator & "71828182845904")
    End Sub

    Private Sub but_pi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_pi.Click
        ' Pi is inserted to nine decimals and e to fourteen, each at the caret in the same way as
        ' a digit.
        NumDisplay("3" & decimalSeparator & "141592654")
    End Sub

    Private Sub but_bcsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_bcsp.Click
        ' The whole text is rewritten from MidValBS, so the old caret position and selection are
        ' not kept. For empty or blank text the result is Nothing, which the TextBox shows as
        ' empty.
        txtCommon.Text = MidValBS(txtCommon.Text)
    End Sub

#End Region
#Region "Ok Buttons Selected Textbox"

    ''' <summary>
    ''' All three OK buttons share one path through inputpanel_ok_false, so a change there affects
    ''' each of them alike.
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
    ''' This copies the keypad entry into the field chosen by txt_input_id. Ids outside 1 to 4 copy
    ''' nothing, but the keypad is still hidden.
    ''' </summary>
    Public Sub inputpanel_ok_false()
        ' txt_input_id is set by the GotFocus handlers below, so the copy goes to whichever of the
        ' four fields last took focus.
        If txt_input_id = 1 Then
            Me.txtValues1.Text = Me.txtCommon.Text
        ElseIf txt_input_id = 2 Then
            Me.txtValues2.Text = Me.txtCommon.Text
        ElseIf txt_input_id = 3 Then
            Me.txtValues3.Text = Me.txtCommon.Text
        ElseIf txt_input_id = 4 Then
            Me.txtValues4.Text = Me.txtCommon.Text
        End If

        ' Only the panel is hidden here. txtCommon keeps its text.
        Pnlkeybrdnew.Visible = False

    End Sub
#End Region
#Region "Clear Button"

    ''' <summary>
    ''' The field value is kept, not cleared. If the field is non-empty, its label and value go into
    ''' the title before the keypad is hidden. If it is empty, the keypad is only hidden.
    ''' </summary>
    Private Sub but_c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_c.Click

        ' The four blocks are separate Ifs, but txt_input_id holds one value, so at most one of
        ' them runs. An id outside 1 to 4 runs none of them and leaves the keypad showing.
        If txt_input_id = 1 Then

            If Len(Me.txtValues1.Text) > 0 Then
                ' For example, a label reading "Voltage (V)" with the value 12 sets the title to
                ' "Voltage (V) = 12".
                Me.lblTitle.Text = lblvalues1.Text & " = " & txtValues1.Text
                Me.txtValues1.Text = Me.txtValues1.Text
                Pnlkeybrdnew.Visible = False
            Else
                Pnlkeybrdnew.Visible = False
            End If
        End If
        If txt_input_id = 2 Then

            If Len(Me.txtValues2.Text) > 0 Then
                Me.lblTitle.Text = lblvalues2.Text & " = " & txtValues2.Text
                Me.txtValues2.Text = Me.txtValues2.Text
                Pnlkeybrdnew.Visible = False
            Else
                Pnlkeybrdnew.Visible = False
            End If
        End If

        If txt_input_id = 3 Then

            If Len(Me.txtValues3.Text) > 0 Then
                Me.lblTitle.Text = lblvalues3.Text & " = " & txtValues3.Text
                Me.txtValues3.Text = Me.txtValues3.Text
                Pnlkeybrdnew.Visible = False
            Else
                Pnlkeybrdnew.Visible = False
            End If
        End If

        If txt_input_id = 4 Then

            If Len(Me.txtValues4.Text) > 0 Then
                Me.lblTitle.Text = lblvalues4.Text & " = " & txtValues4.Text
                Me.txtValues4.Text = Me.txtValues4.Text
                Pnlkeybrdnew.Visible = False
            Else
                Pnlkeybrdnew.Visible = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Only the selected field is emptied. The title and the keypad entry are cleared in every
    ''' case.
    ''' </summary>
    Public Sub clear_textboxes()
        ' The field is chosen by the same id used by inputpanel_ok_false. An id outside 1 to 4
        ' empties no field.
        If txt_input_id = 1 Then
            Me.txtValues1.Text = ""
        ElseIf txt_input_id = 2 Then
            Me.txtValues2.Text = ""
        ElseIf txt_input_id = 3 Then
            Me.txtValues3.Text = ""
        ElseIf txt_input_id = 4 Then
            Me.txtValues4.Text = ""
        End If
        Me.lblTitle.Text = ""
        Me.txtCommon.Text = ""

    End Sub

    ''' <summary>
    ''' Only the chosen field, the keypad entry and the title are cleared. Nothing here hides
    ''' Pnlkeybrdnew, so the keypad stays open.
    ''' </summary>
    Private Sub but_clr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_clr.Click
        clear_textboxes()
        Me.lblTitle.Text = ""
    End Sub

#End Region
#Region "4 Textboxes Select else"

    ''' <summary>
    ''' The field that gains focus becomes the keypad target. The keypad opens only when
    ''' iputpanel_y_n is 1.
    ''' </summary>
    Private Sub txtValues1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.GotFocus
        ' Both bytCntrIndex1 and txt_input_id are set to this field's number before the keypad may
        ' open, so panel_invoke already sees the new target.
        bytCntrIndex1 = 1
        Me.lblTitle.Text = ""
        txt_input_id = 1
        ' Any iputpanel_y_n other than 1, including 2, only retargets the field and leaves the
        ' keypad closed.
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    ''' <summary>
    ''' Same steps as the first field's handler, with number 2.
    ''' </summary>
    Private Sub txtValues2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.GotFocus
        bytCntrIndex1 = 2
        Me.lblTitle.Text = ""
        txt_input_id = 2
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    ''' <summary>
    ''' Same steps as the first field's handler, with number 3.
    ''' </summary>
    Private Sub txtValues3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.GotFocus
        bytCntrIndex1 = 3
        Me.lblTitle.Text = ""
        txt_input_id = 3
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub
    ''' <summary>
    ''' Same steps as the first field's handler, with number 4.
    ''' </summary>
    Private Sub txtValues4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues4.GotFocus
        bytCntrIndex1 = 4
        Me.lblTitle.Text = ""
        txt_input_id = 4
        If iputpanel_y_n = 1 Then
            panel_invoke()
        ElseIf iputpanel_y_n = 2 Then
        End If
    End Sub

#End Region

    Private Sub txtValues3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues3.TextChanged
        flgip = 3
        bytCntrIndex1 = 3
        '... Characters allowed.
        Dim Str As String = "0123456789.-"
        ' A character outside digits, "." and "-" sets KeyAscii to 0. Codes of 26 and below are
        ' left untouched.
        If KeyAscii > 26 Then
            If InStr(Str, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If
    End Sub

    Private Sub txtValues3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues3.KeyPress
        Dim Str As String = "0123456789.-"
        ' Setting e.Handled stops a refused character from reaching the box. Letters are blocked,
        ' while backspace (8) and control keys such as Ctrl+V (22) still pass because their codes
        ' are 26 or below.
        If AscW(e.KeyChar) > 26 AndAlso InStr(Str, e.KeyChar.ToString()) = 0 Then e.Handled = True
    End Sub

#End Region
#Region "Ans Function"

    ''' <summary>
    ''' Ans_prefer selects the output form: 2 gives scientific notation with the default six
    ''' decimals, 1 gives fixed notation and 3 returns the input text unchanged. Any other value
    ''' returns Nothing. CDbl runs first for every mode, so non-numeric text throws even when 3
    ''' would return it unchanged.
    ''' </summary>
    Public Function Ans_Format_function(ByVal str As String) As String
        Dim dblAns As Double
        ' CDbl reads the text with the current culture. For example, "1,5" becomes 1.5 only where
        ' the comma is the decimal separator.
        dblAns = CDbl(str)
        Dim ni As System.Globalization.NumberFormatInfo
        Dim savedDecPoint As Integer = DecPoint
        ' A new culture built with user overrides off keeps "." as the decimal point whatever the
        ' device settings are. It also yields a writable NumberFormatInfo.
        ni = (New System.Globalization.CultureInfo("en-US", False)).NumberFormat
        ' NumberDecimalDigits sets how many digits the "F" format below writes, since that format
        ' is given no precision of its own.
        ni.NumberDecimalDigits = DecPoint
        ' Clearing the group separator matters only if a format that groups digits is used. "F"
        ' and "E" write no group separators.
        ni.NumberGroupSeparator = ""
        If Ans_prefer = 2 Then
            ' This call uses the current culture instead of ni and ignores DecPoint. With "." as
            ' the separator, 1234.5678 gives "1.234568E+003".
            Ans_Format_function = dblAns.ToString("E")
        ElseIf Ans_prefer = 1 Then
            ' Fixed mode falls back to scientific when the plain string form of the number already
            ' uses an exponent. For example, 1E+20 with DecPoint 3 gives "1.000E+020" rather than
            ' a 21-digit fixed string.
            If InStr(CStr(dblAns), "E") <> 0 Then
                Ans_Format_function = dblAns.ToString("E" & DecPoint)
            Else
                ' With DecPoint 3 and no group separator, 1234.5678 becomes "1234.568".
                Ans_Format_function = dblAns.ToString("F", ni)
            End If
        ElseIf Ans_prefer = 3 Then
            Ans_Format_function = str
        End If
        DecPoint = savedDecPoint
    End Function


#End Region
#End Region

End Class

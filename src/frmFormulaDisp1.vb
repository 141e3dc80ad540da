''' <summary>
''' The formula screen for the database's formula items. frmMain opens the item's row of tbMain in
''' rec1 (ID = value), loads its units into arrUnitIDorig/arrUnitNameorig (the units the formulas
''' use) and arrUnitIDmetnus/arrUnitNamemetnus (the metric or US units shown), then shows this form
''' and sets Text, Label1 and lbltitle. Load reads the captions, symbols and formulas from rec1.
''' </summary>
Public Class frmFormulaDisp1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents Paneliput As System.Windows.Forms.Panel
    Friend WithEvents lbltitle As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panelscroll1 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Panelsave As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Buttonsave As System.Windows.Forms.Button
    Friend WithEvents Buttoncancel As System.Windows.Forms.Button
    Friend WithEvents pnl_options As System.Windows.Forms.Panel
    Friend WithEvents lblshowpnl As System.Windows.Forms.Label
    Friend WithEvents option_y As System.Windows.Forms.RadioButton
    Friend WithEvents option_n As System.Windows.Forms.RadioButton
    Friend WithEvents OptionOK As System.Windows.Forms.Button
    Friend WithEvents OptionCan As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lstbox As System.Windows.Forms.ListBox
    Friend WithEvents unitok As System.Windows.Forms.Button
    Friend WithEvents butcnl As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    ''' <summary>
    ''' One label and box per input and per output (up to 8 each); Load shows bytInputs and
    ''' bytOutputs of them.
    ''' </summary>
    Friend lblIn(7), lblOut(7) As System.Windows.Forms.Label
    Friend txtIn(7), txtOut(7) As System.Windows.Forms.TextBox
#End Region

    ''' <summary>
    ''' The program's key for the enciphered columns (unit lists and formulas).
    ''' </summary>
    Dim str_passwd As String = "dbwinck"
    Dim MyParser As New clsExpressionParser
    Public tempx As Integer
    Public MAILARR() As String
    Public strfirmdi, strprop, sidval, FromIndex, a As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim i As Integer
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.Paneliput = New System.Windows.Forms.Panel
        Me.lbltitle = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Panelsave = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Buttonsave = New System.Windows.Forms.Button
        Me.Buttoncancel = New System.Windows.Forms.Button
        Me.pnl_options = New System.Windows.Forms.Panel
        Me.lblshowpnl = New System.Windows.Forms.Label
        Me.option_y = New System.Windows.Forms.RadioButton
        Me.option_n = New System.Windows.Forms.RadioButton
        Me.OptionOK = New System.Windows.Forms.Button
        Me.OptionCan = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lstbox = New System.Windows.Forms.ListBox
        Me.unitok = New System.Windows.Forms.Button
        Me.butcnl = New System.Windows.Forms.Button
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        '
        'MainMenu1; the trailing "|" is part of the captions, as on the other calculator screens
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem1.Text = "Calc|"
        Me.MenuItem2.Text = "Save|"
        Me.MenuItem3.Text = "Clear|"
        Me.MenuItem5.Text = "Options"
        '
        'Paneliput and lbltitle
        '
        Me.Paneliput.Controls.Add(Me.lbltitle)
        Me.lbltitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lbltitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular)
        Me.lbltitle.Multiline = True
        Me.lbltitle.ReadOnly = True
        Me.lbltitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lbltitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panelscroll1: Label1, then one row per input, the black line Panel5, one row per output
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Panelscroll1.Controls.Add(Me.Label1)
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panelscroll1.Controls.Add(Me.Panel5)
        For i = 0 To 7
            lblIn(i) = New System.Windows.Forms.Label
            txtIn(i) = New System.Windows.Forms.TextBox
            lblOut(i) = New System.Windows.Forms.Label
            txtOut(i) = New System.Windows.Forms.TextBox
            lblIn(i).Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
            lblOut(i).Font = lblIn(i).Font
            ' Tapping an input's label opens the unit list for that input.
            lblIn(i).ForeColor = System.Drawing.Color.Navy
            txtOut(i).ReadOnly = True
            txtOut(i).BackColor = System.Drawing.Color.White
            AddHandler lblIn(i).Click, AddressOf lblIn_Click
            AddHandler txtIn(i).GotFocus, AddressOf txtIn_GotFocus
            AddHandler txtIn(i).LostFocus, AddressOf txtIn_LostFocus
            Me.Panelscroll1.Controls.Add(lblIn(i))
            Me.Panelscroll1.Controls.Add(txtIn(i))
            Me.Panelscroll1.Controls.Add(lblOut(i))
            Me.Panelscroll1.Controls.Add(txtOut(i))
        Next
        Me.Panel3.Controls.Add(Me.Panelscroll1)
        '
        'Panelsave
        '
        Me.Panelsave.BackColor = System.Drawing.Color.White
        Me.Panelsave.Controls.Add(Me.Label2)
        Me.Panelsave.Controls.Add(Me.TextBox3)
        Me.Panelsave.Controls.Add(Me.Buttonsave)
        Me.Panelsave.Controls.Add(Me.Buttoncancel)
        Me.Panelsave.Location = New System.Drawing.Point(9, 60)
        Me.Panelsave.Size = New System.Drawing.Size(216, 122)
        Me.Panelsave.Visible = False
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Size = New System.Drawing.Size(200, 22)
        Me.Label2.Text = "File Name :"
        Me.TextBox3.Location = New System.Drawing.Point(8, 36)
        Me.TextBox3.Size = New System.Drawing.Size(200, 22)
        Me.Buttonsave.Location = New System.Drawing.Point(32, 78)
        Me.Buttonsave.Size = New System.Drawing.Size(70, 24)
        Me.Buttonsave.Text = "Save"
        Me.Buttoncancel.Location = New System.Drawing.Point(112, 78)
        Me.Buttoncancel.Size = New System.Drawing.Size(70, 24)
        Me.Buttoncancel.Text = "Cancel"
        '
        'pnl_options
        '
        Me.pnl_options.BackColor = System.Drawing.Color.White
        Me.pnl_options.Controls.Add(Me.OptionCan)
        Me.pnl_options.Controls.Add(Me.OptionOK)
        Me.pnl_options.Controls.Add(Me.option_n)
        Me.pnl_options.Controls.Add(Me.option_y)
        Me.pnl_options.Controls.Add(Me.lblshowpnl)
        Me.pnl_options.Location = New System.Drawing.Point(9, 80)
        Me.pnl_options.Size = New System.Drawing.Size(216, 122)
        Me.pnl_options.Visible = False
        Me.OptionCan.Location = New System.Drawing.Point(112, 96)
        Me.OptionCan.Size = New System.Drawing.Size(70, 24)
        Me.OptionCan.Text = "Cancel"
        Me.OptionOK.Location = New System.Drawing.Point(32, 96)
        Me.OptionOK.Size = New System.Drawing.Size(70, 24)
        Me.OptionOK.Text = "OK"
        Me.option_n.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.option_n.Location = New System.Drawing.Point(80, 64)
        Me.option_n.Size = New System.Drawing.Size(82, 20)
        Me.option_n.Text = "No"
        Me.option_y.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.option_y.Location = New System.Drawing.Point(80, 32)
        Me.option_y.Size = New System.Drawing.Size(82, 20)
        Me.option_y.Text = "Yes"
        Me.lblshowpnl.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblshowpnl.ForeColor = System.Drawing.Color.Navy
        Me.lblshowpnl.Location = New System.Drawing.Point(20, 8)
        Me.lblshowpnl.Size = New System.Drawing.Size(192, 20)
        Me.lblshowpnl.Text = "Show Input Panel on Focus"
        '
        'Panel4: the unit list
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.lstbox)
        Me.Panel4.Controls.Add(Me.unitok)
        Me.Panel4.Controls.Add(Me.butcnl)
        Me.Panel4.Visible = False
        Me.unitok.Text = "OK"
        Me.butcnl.Text = "Cancel"
        '
        'frmFormulaDisp1; Panelsave, pnl_options and Panel4 lie above the rows when shown
        '
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panelsave)
        Me.Controls.Add(Me.pnl_options)
        Me.Controls.Add(Me.Paneliput)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.Panel3)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "frmFormulaDisp1"
        FitScreen(Me)
    End Sub

    ''' <summary>
    ''' Runs inside frmMain's Show, while rec1 still holds the item's row.
    ''' </summary>
    Private Sub frmFormulaDisp1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        preferencefun()
        Try
            formula_fill()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Loadcontrols()
    End Sub

    ''' <summary>
    ''' tbMain columns: 3 NIn, 4 NOut, 5-12 input captions, 13-20 output captions, 21-36 symbols
    ''' (inputs first, then outputs), 40-47 the enciphered formulas, one per output.
    ''' </summary>
    Sub formula_fill()
        bytInputs = CByte(Val(rec1.Fields.Item(3).Value & ""))
        bytOutputs = CByte(Val(rec1.Fields.Item(4).Value & ""))
        For lngColNo = 5 To 12
            arrTxtInput(lngColNo - 5) = Trim(rec1.Fields.Item(lngColNo).Value & "")
        Next
        For lngColNo = 13 To 20
            arrTxtOutput(lngColNo - 13) = Trim(rec1.Fields.Item(lngColNo).Value & "")
        Next
        For lngColNo = 21 To 36
            arrSymbol(lngColNo - 21) = Trim(rec1.Fields.Item(lngColNo).Value & "")
        Next
        For lngColNo = 40 To 47
            EncrypFormula = rec1.Fields.Item(lngColNo).Value & ""
            arrFormula(lngColNo - 40) = DecryptText(EncrypFormula, str_passwd)
        Next
        ' Slot k of the unit lists belongs to symbol k: input i is slot i, output j slot
        ' bytInputs + j. A "9999" slot has no unit, and its caption is shown alone.
        Dim i As Integer
        For i = 0 To 15
            arrUnitName(i) = arrUnitNamemetnus(i)
        Next
        For i = 0 To 7
            lblIn(i).Text = arrTxtInput(i)
            lblOut(i).Text = arrTxtOutput(i)
            If i < bytInputs AndAlso Len(arrUnitName(i)) <> 0 Then lblIn(i).Text = arrTxtInput(i) & " (" & arrUnitName(i) & ")"
            If i < bytOutputs AndAlso Len(arrUnitName(bytInputs + i)) <> 0 Then lblOut(i).Text = arrTxtOutput(i) & " (" & arrUnitName(bytInputs + i) & ")"
        Next
    End Sub

    ''' <summary>
    ''' Lays the rows out for the form's width and height; only bytInputs and bytOutputs rows are
    ''' shown. The scroll bar moves Panelscroll1 inside Panel3 when the rows do not fit.
    ''' </summary>
    Public Sub Loadcontrols()
        Dim w As Integer = Me.ClientSize.Width
        Dim h As Integer = Me.ClientSize.Height
        Dim y, i As Integer
        Paneliput.Bounds = New Rectangle(0, 0, w, 30)
        lbltitle.Bounds = New Rectangle(0, 0, w, 30)
        Panel3.Bounds = New Rectangle(0, 30, w - 13, h - 30)
        VScrollBar1.Bounds = New Rectangle(w - 13, 30, 13, h - 30)
        Label1.Bounds = New Rectangle(2, 2, w - 17, 28)
        y = 32
        For i = 0 To 7
            lblIn(i).Visible = i < bytInputs
            txtIn(i).Visible = i < bytInputs
            If i < bytInputs Then
                lblIn(i).Bounds = New Rectangle(2, y + 2, 122, 28)
                txtIn(i).Bounds = New Rectangle(126, y + 2, w - 17 - 128, 22)
                y = y + 30
            End If
        Next
        Panel5.Bounds = New Rectangle(0, y + 2, w - 13, 2)
        y = y + 8
        For i = 0 To 7
            lblOut(i).Visible = i < bytOutputs
            txtOut(i).Visible = i < bytOutputs
            If i < bytOutputs Then
                lblOut(i).Bounds = New Rectangle(2, y + 2, 122, 28)
                txtOut(i).Bounds = New Rectangle(126, y + 2, w - 17 - 128, 22)
                y = y + 30
            End If
        Next
        Panelscroll1.Bounds = New Rectangle(0, 0, w - 13, y + 4)
        VScrollBar1.Minimum = 0
        VScrollBar1.Maximum = y + 3
        VScrollBar1.LargeChange = Panel3.Height
        VScrollBar1.Value = 0
        VScrollBar1.Enabled = y + 4 > Panel3.Height
        Panel4.Bounds = New Rectangle(0, 0, w, h)
        lstbox.Bounds = New Rectangle(0, 4, w, h - 40)
        unitok.Bounds = New Rectangle(6, h - 32, 110, 24)
        butcnl.Bounds = New Rectangle(124, h - 32, 110, 24)
    End Sub

    Private Sub frmFormulaDisp1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.ClientSize.Width > 13 And Me.ClientSize.Height > 30 Then Loadcontrols()
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        Panelscroll1.Top = (-1 * VScrollBar1.Value)
    End Sub

    ''' <summary>
    ''' The working settings are copied from the stored ones: output format (1 fixed, 2 scientific,
    ''' 3 normal; unknown gives normal) and input panel (1 yes, 2 no; unknown gives yes).
    ''' </summary>
    Public Sub preferencefun()
        If Ans_prefer_status = 1 Or Ans_prefer_status = 2 Or Ans_prefer_status = 3 Then
            Ans_prefer = Ans_prefer_status
        Else
            Ans_prefer = 3
        End If
        If Ans_prefer_status = 1 Then DecPoint = DecPoint_status
        If iputpnl_yn_status = 2 Then iputpanel_y_n = 2 Else iputpanel_y_n = 1
    End Sub

    Private Sub txtIn_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        txt_input_id = Array.IndexOf(txtIn, sender) + 1
        If iputpnl_yn_status <> 2 Then InputPanel1.Enabled = True
    End Sub

    Private Sub txtIn_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = False
    End Sub

    ''' <summary>
    ''' Calc: every input must hold a number. Each input goes from the unit shown to the formula's
    ''' unit, each output's formula is worked with the values put in for the symbols (an output's
    ''' value is there for the formulas after it), and each result goes back to the unit shown.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim i As Integer
        Dim result As Double
        For i = 0 To 7
            txtOut(i).Text = ""
        Next
        For i = 0 To bytInputs - 1
            If Len(Trim(txtIn(i).Text)) = 0 Then
                MsgBox("Please enter a value first", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If
            If Not IsNumeric(txtIn(i).Text) Then
                MsgBox("Invalid input", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If
        Next
        For i = 0 To bytInputs - 1
            arrtxtValues(i) = fun_uval_converted(i, CDbl(txtIn(i).Text))
        Next
        For i = 0 To bytOutputs - 1
            strFormula = put_values(arrFormula(i), bytInputs + i)
            ' Angles in the formulas are in degrees (mode 0).
            result = MyParser.ParseExpression(strFormula, 0)
            If errvalue = "0" Then
                MsgBox("Formula error in " & arrTxtOutput(i), MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If
            If Double.IsNaN(result) Or Double.IsInfinity(result) Then
                MsgBox("No result for " & arrTxtOutput(i) & " with these inputs", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If
            arrtxtValues(bytInputs + i) = result
        Next
        For i = 0 To bytOutputs - 1
            txtOut(i).Text = Ans_Format_function(fun_output_converted(bytInputs + i, arrtxtValues(bytInputs + i)))
        Next
    End Sub

    ''' <summary>
    ''' Puts the values of symbols 0 to known - 1 into the formula, each in brackets. A name is a
    ''' letter followed by letters, digits or "_"; names that are no symbol (sqrt, exp, pi) stay.
    ''' </summary>
    Function put_values(ByVal f As String, ByVal known As Integer) As String
        Dim sb As New System.Text.StringBuilder
        Dim p, k As Integer
        Dim name As String
        Do While p < f.Length
            If Char.IsLetter(f.Chars(p)) Then
                name = ""
                Do While p < f.Length AndAlso (Char.IsLetterOrDigit(f.Chars(p)) Or f.Chars(p) = "_"c)
                    name = name & f.Chars(p)
                    p = p + 1
                Loop
                For k = 0 To known - 1
                    If arrSymbol(k) = name Then Exit For
                Next
                If k < known Then
                    sb.Append("(" & CDbl(arrtxtValues(k)).ToString("R", System.Globalization.CultureInfo.InvariantCulture) & ")")
                Else
                    sb.Append(name)
                End If
            Else
                sb.Append(f.Chars(p))
                p = p + 1
            End If
        Loop
        Return sb.ToString
    End Function

    Function is_temp(ByVal unit As String) As Boolean
        Return unit = "°C" Or unit = "°F" Or unit = "°K" Or unit = "°R"
    End Function

    ''' <summary>
    ''' Slot n from the unit shown to the formula's unit. No unit, or the same unit, leaves the
    ''' value as it is; temperatures go through doconvert_temp.
    ''' </summary>
    Function fun_uval_converted(ByVal n As Integer, ByVal v As Double) As Double
        If arrUnitNamemetnus(n) = Nothing Or arrUnitNameorig(n) = Nothing Or arrUnitNamemetnus(n) = arrUnitNameorig(n) Then
            Return v
        ElseIf is_temp(arrUnitNamemetnus(n)) And is_temp(arrUnitNameorig(n)) Then
            Return doconvert_temp(v, arrUnitNamemetnus(n), arrUnitNameorig(n))
        End If
        Return DoConvert_mus_orig(v, arrUnitNamemetnus(n), arrUnitNameorig(n), arrUnitIDmetnus(n), arrUnitIDorig(n))
    End Function

    ''' <summary>
    ''' Slot n from the formula's unit back to the unit shown.
    ''' </summary>
    Function fun_output_converted(ByVal n As Integer, ByVal v As Double) As Double
        If arrUnitNamemetnus(n) = Nothing Or arrUnitNameorig(n) = Nothing Or arrUnitNamemetnus(n) = arrUnitNameorig(n) Then
            Return v
        ElseIf is_temp(arrUnitNamemetnus(n)) And is_temp(arrUnitNameorig(n)) Then
            Return doconvert_temp(v, arrUnitNameorig(n), arrUnitNamemetnus(n))
        End If
        Return DoConvert_mus_orig(v, arrUnitNameorig(n), arrUnitNamemetnus(n), arrUnitIDorig(n), arrUnitIDmetnus(n))
    End Function

    ''' <summary>
    ''' Ans_prefer 1 fixed with DecPoint digits (values whose text is already in exponent form keep
    ''' it), 2 scientific, 3 the value as it is.
    ''' </summary>
    Function Ans_Format_function(ByVal str As String) As String
        Dim dblAns As Double = CDbl(str)
        Dim NumForm As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
        NumForm.NumberDecimalDigits = DecPoint
        NumForm.NumberGroupSeparator = ""
        If Ans_prefer = 2 Then
            Return dblAns.ToString("E")
        ElseIf Ans_prefer = 1 Then
            If InStr(dblAns, "E") <> 0 Then Return dblAns.ToString("E" & DecPoint)
            Return dblAns.ToString("F", NumForm)
        End If
        Return str
    End Function

    ''' <summary>
    ''' Save: the report (title, date and time, each input and output with its label) is made here;
    ''' Buttonsave appends it to \My Documents\ under the name typed in TextBox3.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim i, n As Integer
        tempx = 4 + 2 * (bytInputs + bytOutputs)
        ReDim MAILARR(tempx)
        MAILARR(0) = Trim(lbltitle.Text) & vbCrLf & "Date:" & Today.Date & _
                    "      Time:" & Hour(TimeOfDay()) & ":" & Minute(TimeOfDay) & ":" & Second(TimeOfDay) & vbCrLf
        MAILARR(1) = vbCr
        MAILARR(2) = "Inputs :---------" & vbCrLf
        n = 3
        For i = 0 To bytInputs - 1
            MAILARR(n) = vbCr
            MAILARR(n + 1) = lblIn(i).Text & " = " & txtIn(i).Text & vbCrLf
            n = n + 2
        Next
        MAILARR(n) = vbCr
        MAILARR(n + 1) = "Outputs :---------" & vbCrLf
        n = n + 2
        For i = 0 To bytOutputs - 1
            MAILARR(n) = vbCr
            MAILARR(n + 1) = lblOut(i).Text & " = " & txtOut(i).Text & vbCrLf
            n = n + 2
        Next
        Panelsave.BringToFront()
        TextBox3.Text = Trim(lbltitle.Text)
        Panelsave.Visible = True
    End Sub

    Private Sub Buttonsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonsave.Click
        Dim filename As String = TextBox3.Text
        ' True appends, so saves under one name stack one report after another.
        Dim sw As System.IO.StreamWriter
        Try
            sw = New System.IO.StreamWriter("\My Documents\" & filename & ".txt", True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
            Exit Sub
        End Try
        Dim i As Integer
        For i = 0 To tempx
            sw.WriteLine(MAILARR(i))
        Next
        sw.Close()
        Panelsave.Visible = False
        MsgBox("File Saved As " + "\My Documents\" + filename + ".txt", MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
    End Sub

    Private Sub Buttoncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttoncancel.Click
        Panelsave.Visible = False
    End Sub

    Private Sub Panel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panelsave.Paint, pnl_options.Paint
        Dim myPen As New Pen(Drawing.Color.Black)
        e.Graphics.DrawRectangle(myPen, 0, 0, 215, 121)
        e.Graphics.DrawRectangle(myPen, 1, 1, 213, 119)
        myPen.Dispose()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim i As Integer
        For i = 0 To 7
            txtIn(i).Text = ""
            txtOut(i).Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Options: show the input panel when an input gets the focus. Only OK stores the choice.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        pnl_options.BringToFront()
        pnl_options.Visible = True
        If iputpnl_yn_status = 2 Then
            option_n.Checked = True
            iputpanel_y_n = 2
        Else
            option_y.Checked = True
            iputpanel_y_n = 1
        End If
    End Sub

    Private Sub option_y_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles option_y.CheckedChanged
        If option_y.Checked Then iputpanel_y_n = 1
    End Sub

    Private Sub option_n_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles option_n.CheckedChanged
        If option_n.Checked Then iputpanel_y_n = 2
    End Sub

    Private Sub OptionOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionOK.Click
        iputpnl_yn_status = iputpanel_y_n
        pnl_options.Visible = False
    End Sub

    Private Sub OptionCan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionCan.Click
        pnl_options.Visible = False
    End Sub

    ''' <summary>
    ''' Tapping an input's label: the value typed is taken to be in a unit picked from the list of
    ''' units of the same property, and is converted to the unit the field shows.
    ''' </summary>
    Private Sub lblIn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim n As Integer = Array.IndexOf(lblIn, sender)
        txt_input_id = n + 1
        If Len(Trim(txtIn(n).Text)) = 0 Then
            MsgBox("Blank Input", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If
        If IsNumeric(txtIn(n).Text) <> True Then
            MsgBox("Invalid Input", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
            Exit Sub
        End If
        formdi(n)
    End Sub

    ''' <summary>
    ''' Fills lstbox with the names of the tbUnits.txt units whose property matches that of the
    ''' unit shown for input n, and shows the list.
    ''' </summary>
    Sub formdi(ByVal n As Integer)
        Dim line As String
        Dim cols() As String
        strfirmdi = arrUnitIDmetnus(n)
        If strfirmdi = Nothing Then
            MsgBox("Base unit does not exist")
            Exit Sub
        End If
        strprop = Nothing
        Dim rd As New System.IO.StreamReader(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("EngCalc.tbUnits.txt"))
        line = rd.ReadLine
        Do While line <> ""
            cols = line.Split(",")
            If cols(0) = strfirmdi Then strprop = cols(3)
            line = rd.ReadLine
        Loop
        rd.Close()
        sidval = SID(strprop)
        lstbox.Items.Clear()
        rd = New System.IO.StreamReader(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("EngCalc.tbUnits.txt"))
        line = rd.ReadLine
        Do While line <> ""
            cols = line.Split(",")
            If cols(3) = sidval Then lstbox.Items.Add(cols(1))
            line = rd.ReadLine
        Loop
        rd.Close()
        lstbox.SelectedIndex = lstbox.FindStringExact(arrUnitNamemetnus(n))
        Panel4.BringToFront()
        Panel4.Visible = True
    End Sub

    Private Sub unitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unitok.Click
        Dim n As Integer = txt_input_id - 1
        Dim c As String = txtIn(n).Text
        Dim cnv As Double
        Dim line As String
        Dim cols() As String
        If lstbox.Text = "" Then
            MsgBox("Unit is Not Selected")
            Exit Sub
        End If
        FromIndex = lstbox.Text
        a = Nothing
        Dim rd As New System.IO.StreamReader(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("EngCalc.tbUnits.txt"))
        line = rd.ReadLine
        Do While line <> ""
            cols = line.Split(",")
            If cols(1) = FromIndex And cols(3) = sidval Then a = cols(0)
            line = rd.ReadLine
        Loop
        rd.Close()
        Panel4.Visible = False
        lstbox.Items.Clear()
        If is_temp(FromIndex) And is_temp(arrUnitNamemetnus(n)) Then
            cnv = doconvert_temp(CDbl(c), FromIndex, arrUnitNamemetnus(n))
        Else
            cnv = DoConvert_mus_orig(CDbl(c), FromIndex, arrUnitNamemetnus(n), a, strfirmdi)
        End If
        txtIn(n).Text = CStr(cnv)
        MsgBox(c + " " + FromIndex + "=" + CStr(cnv) + " " + arrUnitNamemetnus(n), MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "EngCalc- CYVELOR Tech")
    End Sub

    Private Sub butcnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butcnl.Click
        lstbox.Items.Clear()
        Panel4.Visible = False
    End Sub
End Class

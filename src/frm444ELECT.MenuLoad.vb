' A four-input calculator form whose handlers save results to a text file, run the calculation,
' clear inputs and lay out controls for the screen shape. Save reads an embedded text resource to
' find a heading, builds a ten-slot text record in MAILARR from the labels and text boxes, and
' shows Panelsave; its Save button then appends that record to a file under \My Documents\. Calc
' dispatches on GlVal and then clears cnv1 to cnv4, while Clear empties the inputs and the shared
' values. Load creates every control, picks a non-square or square layout from the primary screen
' bounds, and then calls FitScreen and preferencefun. The four input boxes are edited through one
' shared box, txtCommon, with txt_input_id (1 to 4) selecting which input panel_invoke loads and
' TextChanged echoes.
Imports Microsoft.Win32
Imports System.IO
Partial Public Class frm444ELECT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the record that Buttonsave_Click later writes and opens the save panel with the
    ''' heading prefilled as the file name. MAILARR and tempx are shared with Buttonsave_Click, so
    ''' this handler must run before a save.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim filename As String = gp_nm & ".txt"

        Dim assm As System.Reflection.Assembly
        Dim m_stream As System.IO.Stream
        Dim m_streamreader As System.IO.StreamReader
        Dim currentline As String
        Dim substring As String
        Dim x1 As Integer
        Dim toff As String
        Dim toff_any As Object

        '----Reading assembly data-------------------------------
        Dim strresname As String
        ' Embedded resources are named by root namespace plus file name, so gp_nm "x" gives
        ' "EngCalc.x.txt". If no resource has that name, GetManifestResourceStream returns Nothing
        ' and the StreamReader constructor throws.
        strresname = "EngCalc" & "." & filename
        assm = System.Reflection.Assembly.GetExecutingAssembly()
        m_stream = assm.GetManifestResourceStream(strresname)
        m_streamreader = New System.IO.StreamReader(m_stream)
        '-------Reading ends---------------------------------------
        currentline = m_streamreader.ReadLine
        ' Lines are read until the first empty line or the end of the resource; at the end
        ' ReadLine returns Nothing, which VB compares as equal to "". Each line read must hold at
        ' least three "@"-separated fields, since field 2 is indexed directly.
        Do While (currentline <> "")
            Dim text_arr() As String = currentline.Split("@")
            ' When the third field equals CalculatorNm, that field becomes the heading; later
            ' matches overwrite earlier ones, and with no match substring stays Nothing, which
            ' concatenates as an empty string below.
            If (text_arr(2) = CalculatorNm) Then
                substring = text_arr(2)
            End If
            '-----------------------------------------------------------
            currentline = m_streamreader.ReadLine
        Loop
        ' Closing the reader also closes the resource stream beneath it.
        m_streamreader.Close()
        '-------Transferring value from textbox to array----------
        tempx = 9
        ' Ten slots, 0 to 9; Buttonsave_Click writes exactly slots 0 through tempx, so this bound
        ' and tempx must stay in step.
        ReDim MAILARR(tempx)
        ' Hour, Minute and Second are not zero-padded, so 9:05:03 appears as "9:5:3"; the date
        ' text follows the current culture.
        MAILARR(0) = substring & vbCrLf & "Date:" & Today.Date & _
                    "      Time:" & Hour(TimeOfDay()) & ":" & Minute(TimeOfDay) & ":" & Second(TimeOfDay) & vbCrLf
        ' Odd slots hold a lone carriage return as a spacer between value lines.
        MAILARR(1) = vbCr
        ' These cases mirror the GlVal dispatch in MenuItem1_Click: "434", "437" and "454" write
        ' four label = value lines into slots 2 to 8, "435" and "436" write three into slots 2 to
        ' 6. Unset slots stay Nothing and become blank lines when saved; any other staticname
        ' leaves only the heading.
        Select Case staticname
            Case "434"
                MAILARR(2) = lblvalues1.Text & " = " & txtValues1.Text & vbCrLf
                MAILARR(3) = vbCr
                MAILARR(4) = lblvalues2.Text & " = " & txtValues2.Text & vbCrLf
                MAILARR(5) = vbCr
                MAILARR(6) = lblvalues3.Text & " = " & txtValues3.Text & vbCrLf
                MAILARR(7) = vbCr
                MAILARR(8) = lblvalues4.Text & " = " & txtValues4.Text & vbCrLf
            Case "435"
                MAILARR(2) = lblvalues1.Text & " = " & txtValues1.Text & vbCrLf
                MAILARR(3) = vbCr
                MAILARR(4) = lblvalues2.Text & " = " & txtValues2.Text & vbCrLf
                MAILARR(5) = vbCr
                MAILARR(6) = lblvalues3.Text & " = " & txtValues3.Text & vbCrLf
            Case "436"
                MAILARR(2) = lblvalues1.Text & " = " & txtValues1.Text & vbCrLf
                MAILARR(3) = vbCr
                MAILARR(4) = lblvalues2.Text & " = " & txtValues2.Text & vbCrLf
                MAILARR(5) = vbCr
                MAILARR(6) = lblvalues3.Text & " = " & txtValues3.Text & vbCrLf
            Case "437"
                MAILARR(2) = lblvalues1.Text & " = " & txtValues1.Text & vbCrLf
                MAILARR(3) = vbCr
                MAILARR(4) = lblvalues2.Text & " = " & txtValues2.Text & vbCrLf
                MAILARR(5) = vbCr
                MAILARR(6) = lblvalues3.Text & " = " & txtValues3.Text & vbCrLf
                MAILARR(7) = vbCr
                MAILARR(8) = lblvalues4.Text & " = " & txtValues4.Text & vbCrLf
            Case "454"
                MAILARR(2) = lblvalues1.Text & " = " & txtValues1.Text & vbCrLf
                MAILARR(3) = vbCr
                MAILARR(4) = lblvalues2.Text & " = " & txtValues2.Text & vbCrLf
                MAILARR(5) = vbCr
                MAILARR(6) = lblvalues3.Text & " = " & txtValues3.Text & vbCrLf
                MAILARR(7) = vbCr
                MAILARR(8) = lblvalues4.Text & " = " & txtValues4.Text & vbCrLf
        End Select
        '--------------------------------------------------------
        toff_any = substring
        ' Raising the panel first makes it draw above its sibling controls once shown.
        Panelsave.BringToFront()
        TextBox3.Text = toff_any
        Panelsave.Visible = True

    End Sub


    ''' <summary>
    ''' Appends the record to "\My Documents\&lt;name&gt;.txt", e.g. TextBox3 "ohm" gives "\My
    ''' Documents\ohm.txt"; append mode means saving twice under one name stacks both records. Only
    ''' opening the file is inside the Try: a bad name shows a warning and leaves the panel open for
    ''' another try.
    ''' </summary>
    Private Sub Buttonsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonsave.Click
        Dim filename As Object = TextBox3.Text
        Dim sw As StreamWriter = Nothing
        Try
            sw = New StreamWriter("\My Documents\" & filename & ".txt", True)
        Catch
            MsgBox("File could not be saved. Please enter a valid file name.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, "EngCalc- CYVELOR Tech")
            Exit Sub
        End Try
        ' Writes slots 0 through tempx in order; a slot holding Nothing is written as just a line
        ' break. Relies on MenuItem3_Click having sized MAILARR to at least tempx + 1 slots.
        For i = 0 To tempx
            sw.WriteLine(MAILARR(i))
        Next i
        Panelsave.Visible = False
        MsgBox("File Saved As " + "\My Documents\" + filename + ".txt", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Information, "EngCalc- CYVELOR Tech")
        ' The writer is closed after the modal message box is dismissed, so the file stays open
        ' until then.
        sw.Close()
    End Sub


    ''' <summary>
    ''' Hides the panel without writing; MAILARR keeps its contents until the next Save rebuilds it.
    ''' </summary>
    Private Sub Buttoncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttoncancel.Click
        Panelsave.Visible = False
    End Sub

    ''' <summary>
    ''' Draws a two-pixel black border inside Panelsave by stroking two nested rectangles, choosing
    ''' the size from the form's exact height and width; any other form size gets no border.
    ''' </summary>
    Private Sub Panelsave_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panelsave.Paint
        Dim myPen As New Pen(Drawing.Color.Black)
        Dim formGraphics As System.Drawing.Graphics = e.Graphics()
        Try
            If Me.Height = 268 And Me.Width = 240 Then
                ' DrawRectangle strokes width + 1 pixels, so 215 by 121 covers 216 by 122, the
                ' size Options_panel_potrait gives pnl_options; the inner rectangle is inset one
                ' pixel on every side.
                formGraphics.DrawRectangle(myPen, 0, 0, 215, 121)
                formGraphics.DrawRectangle(myPen, 1, 1, 213, 119)
            ElseIf Me.Height = 188 And Me.Width = 320 Then
                ' 259 by 109 covers 260 by 110, the size Options_panel_land gives pnl_options.
                formGraphics.DrawRectangle(myPen, 0, 0, 259, 109)
                formGraphics.DrawRectangle(myPen, 1, 1, 257, 107)
            ElseIf (Me.Height = 240 And Me.Width = 240) Or _
                (Me.Height = 240 And Me.Width = 188) Or _
                (Me.Height = 188 And Me.Width = 240) Or _
                (Me.Height = 214 And Me.Width = 240) Or _
                (Me.Height = 240 And Me.Width = 214) Then
                ' 201 by 85 covers 202 by 86, the size Options_panel_square gives pnl_options,
                ' used for the square and near-square form sizes listed.
                formGraphics.DrawRectangle(myPen, 0, 0, 201, 85)
                formGraphics.DrawRectangle(myPen, 1, 1, 199, 83)

            End If
            myPen.Dispose()
        Catch

        End Try

    End Sub


    ''' <summary>
    ''' Clears the four inputs and the shared values strnum and cnv1 to cnv4, and resets
    ''' xxx_tabpage2 to 0, the flag MenuItem1_Click sets to 1.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        '---Variables Initialisation for clear---------------------------
        strnum = Nothing
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValues3.Text = ""
        txtValues4.Text = ""
        cnv1 = Nothing
        cnv2 = Nothing
        cnv3 = Nothing
        cnv4 = Nothing
        xxx_tabpage2 = 0
    End Sub

    ''' <summary>
    ''' Calc: four-input cases (434, 437, 454) share one routine and three-input cases (435, 436)
    ''' another, matching the save record layout; any other GlVal calls nothing. xxx_tabpage2 is set
    ''' to 1 before the call, so the called routine sees 1.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        xxx_tabpage2 = 1
        '--Call to Function-------------------------------------
        If GlVal = 434 Then
            Vdivide_LED_Highpass()
        ElseIf GlVal = 435 Then
            Transfervalues_sgl_three()
        ElseIf GlVal = 436 Then
            Transfervalues_sgl_three()
        ElseIf GlVal = 437 Then
            Vdivide_LED_Highpass()
        ElseIf GlVal = 454 Then
            Vdivide_LED_Highpass()
        End If
        ' cnv1 to cnv4 are cleared after every Calc, so the next run starts with them at Nothing
        ' whatever the called routine left.
        cnv1 = Nothing
        cnv2 = Nothing
        cnv3 = Nothing
        cnv4 = Nothing
    End Sub


    ''' <summary>
    ''' Clears strnum on close, as Load and Clear also do.
    ''' </summary>
    Private Sub frm444_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        strnum = Nothing
    End Sub


    ''' <summary>
    ''' Scrolls by moving Panelscroll1 inside its parent: a scroll value of 40 sets Top to -40, so
    ''' content 40 pixels down appears at the top.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        Panelscroll1.Top = (-1 * VScrollBar1.Value)
    End Sub
    ''' <summary>
    ''' Creates fresh control instances with no layout or parenting. The Handles clauses in this
    ''' class require these fields to be WithEvents, so assigning them here moves the event wiring
    ''' to the new objects; frm444_Load calls this before Loadcontrols or Loadcontrols_Square.
    ''' </summary>
    Public Sub Controls_declaration()
        '--For Inputs--------------------------------------------
        Me.lblvalues1 = New System.Windows.Forms.Label
        Me.lblvalues2 = New System.Windows.Forms.Label
        Me.txtValues1 = New System.Windows.Forms.TextBox
        Me.lblvalues3 = New System.Windows.Forms.Label
        Me.txtValues3 = New System.Windows.Forms.TextBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.lblvalues4 = New System.Windows.Forms.Label
        Me.txtValues2 = New System.Windows.Forms.TextBox
        Me.txtValues4 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panelscroll1 = New System.Windows.Forms.Panel
        Me.Paneliput = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Pnlkeybrdnew = New System.Windows.Forms.Panel
        Me.txtCommon = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.Panelsave = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Buttonsave = New System.Windows.Forms.Button
        Me.Buttoncancel = New System.Windows.Forms.Button
        Me.pnl_options = New System.Windows.Forms.Panel
        Me.OptionCan = New System.Windows.Forms.Button
        Me.OptionOK = New System.Windows.Forms.Button
        Me.option_n = New System.Windows.Forms.RadioButton
        Me.option_y = New System.Windows.Forms.RadioButton
        Me.lblshowpnl = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lstbox = New System.Windows.Forms.ListBox

    End Sub


    ''' <summary>
    ''' Portrait layout of the Yes/No options panel: the five controls go into pnl_options, placed
    ''' at (9, 80) at 216 by 122 and hidden, with Yes stacked above No.
    ''' </summary>
    Public Sub Options_panel_potrait()
        Me.pnl_options.BackColor = System.Drawing.Color.White
        Me.pnl_options.Controls.Add(Me.OptionCan)
        Me.pnl_options.Controls.Add(Me.OptionOK)
        Me.pnl_options.Controls.Add(Me.option_n)
        Me.pnl_options.Controls.Add(Me.option_y)
        Me.pnl_options.Controls.Add(Me.lblshowpnl)
        Me.pnl_options.Location = New System.Drawing.Point(9, 80)
        Me.pnl_options.Size = New System.Drawing.Size(216, 122)
        Me.pnl_options.Visible = False
        Me.OptionCan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.OptionCan.Location = New System.Drawing.Point(112, 96)
        Me.OptionCan.Text = "Cancel"
        Me.OptionOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.OptionOK.Location = New System.Drawing.Point(32, 96)
        Me.OptionOK.Text = "OK"
        Me.option_n.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.option_n.Location = New System.Drawing.Point(80, 64)
        Me.option_n.Size = New System.Drawing.Size(82, 20)
        Me.option_n.Text = "No"
        Me.option_y.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.option_y.Location = New System.Drawing.Point(80, 32)
        Me.option_y.Size = New System.Drawing.Size(82, 20)
        Me.option_y.Text = "Yes"
        Me.lblshowpnl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblshowpnl.ForeColor = System.Drawing.Color.Navy
        Me.lblshowpnl.Location = New System.Drawing.Point(20, 8)
        Me.lblshowpnl.Size = New System.Drawing.Size(192, 20)
        Me.lblshowpnl.Text = "Show Input Panel on Focus"
    End Sub

    ''' <summary>
    ''' Landscape variant: same controls in a 260 by 110 panel at (24, 36), Yes and No stacked at x
    ''' 104.
    ''' </summary>
    Public Sub Options_panel_land()
        Me.pnl_options.BackColor = System.Drawing.Color.White
        Me.pnl_options.Controls.Add(Me.OptionCan)
        Me.pnl_options.Controls.Add(Me.OptionOK)
        Me.pnl_options.Controls.Add(Me.option_n)
        Me.pnl_options.Controls.Add(Me.option_y)
        Me.pnl_options.Controls.Add(Me.lblshowpnl)
        Me.pnl_options.Location = New System.Drawing.Point(24, 36)
        Me.pnl_options.Size = New System.Drawing.Size(260, 110)
        Me.pnl_options.Visible = False

        Me.OptionCan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.OptionCan.Location = New System.Drawing.Point(144, 80)
        Me.OptionCan.Text = "Cancel"
        Me.OptionOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.OptionOK.Location = New System.Drawing.Point(40, 80)
        Me.OptionOK.Text = "OK"
        Me.option_n.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.option_n.Location = New System.Drawing.Point(104, 56)
        Me.option_n.Size = New System.Drawing.Size(82, 20)
        Me.option_n.Text = "No"
        Me.option_y.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.option_y.Location = New System.Drawing.Point(104, 32)
        Me.option_y.Size = New System.Drawing.Size(82, 20)
        Me.option_y.Text = "Yes"
        Me.lblshowpnl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblshowpnl.ForeColor = System.Drawing.Color.Navy
        Me.lblshowpnl.Location = New System.Drawing.Point(40, 8)
        Me.lblshowpnl.Size = New System.Drawing.Size(192, 20)
        Me.lblshowpnl.Text = "Show Input Panel on Focus"
    End Sub

    ''' <summary>
    ''' Square variant, 202 by 86: Yes and No sit side by side at y 32, since stacking them at 32
    ''' and 56, 20 pixels tall, would overlap the buttons at y 64.
    ''' </summary>
    Public Sub Options_panel_square()
        Me.pnl_options.BackColor = System.Drawing.Color.White
        Me.pnl_options.Controls.Add(Me.OptionCan)
        Me.pnl_options.Controls.Add(Me.OptionOK)
        Me.pnl_options.Controls.Add(Me.option_n)
        Me.pnl_options.Controls.Add(Me.option_y)
        Me.pnl_options.Controls.Add(Me.lblshowpnl)
        Me.pnl_options.Location = New System.Drawing.Point(11, 58)
        Me.pnl_options.Size = New System.Drawing.Size(202, 86)
        Me.pnl_options.Visible = False

        Me.OptionCan.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.OptionCan.Location = New System.Drawing.Point(112, 64)
        Me.OptionCan.Text = "Cancel"
        Me.OptionOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.OptionOK.Location = New System.Drawing.Point(32, 64)
        Me.OptionOK.Text = "OK"
        Me.option_n.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.option_n.Location = New System.Drawing.Point(112, 32)
        Me.option_n.Size = New System.Drawing.Size(82, 24)
        Me.option_n.Text = "No"
        Me.option_y.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.option_y.Location = New System.Drawing.Point(40, 32)
        Me.option_y.Size = New System.Drawing.Size(82, 20)
        Me.option_y.Text = "Yes"
        Me.lblshowpnl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblshowpnl.ForeColor = System.Drawing.Color.Navy
        Me.lblshowpnl.Location = New System.Drawing.Point(8, 6)
        Me.lblshowpnl.Size = New System.Drawing.Size(190, 20)
        Me.lblshowpnl.Text = "Show Input Panel on Focus"
    End Sub

    ''' <summary>
    ''' strnum is cleared and controls are created before any layout runs.
    ''' </summary>
    Private Sub frm444_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strnum = Nothing '---Variables Initialisation for Landscape value------------
        Controls_declaration()
        ' Exceptions from the layout routines are swallowed, so FitScreen, bool_Intialize and
        ' preferencefun still run.
        Try
            ' The two comparisons together mean "not square": 240 by 320 gives Device_Type 1 and
            ' Loadcontrols, then GoTo skips the square test; only equal sides such as 240 by 240
            ' reach Device_Type 2.
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width OrElse _
                System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height < System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width Then
                Me.WindowState = FormWindowState.Normal
                Device_Type = 1
                Loadcontrols()
                GoTo aa
            End If
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width Then
                Me.WindowState = FormWindowState.Normal
                Device_Type = 2
                Loadcontrols_Square()
            End If
aa:
        Catch
        End Try
        FitScreen(Me)
        ' bool_Intialize is set only after layout and FitScreen have run.
        bool_Intialize = True
        '------------Preference form colors function-------------------------
        preferencefun()
    End Sub


    ''' <summary>
    ''' Adds the four items to MainMenu1 in display order Calc, Save, Clear, Options; the items must
    ''' already exist, so Controls_declaration has to run first.
    ''' </summary>
    Public Sub Add_menu_items()
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem4)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem5)
        MenuItem1.Text = "Calc|"
        MenuItem3.Text = "Save|"
        MenuItem4.Text = "Clear|"
        MenuItem5.Text = "Options"
    End Sub

    ''' <summary>
    ''' Echoes the shared input box into lblTitle, prefixed by the label of the input chosen by
    ''' txt_input_id; values outside 1 to 4 leave the title unchanged.
    ''' </summary>
    Private Sub txtCommon_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCommon.TextChanged

        If txt_input_id = 1 Then
            lblTitle.Text = lblvalues1.Text & " = " & txtCommon.Text
        ElseIf txt_input_id = 2 Then
            lblTitle.Text = lblvalues2.Text & " = " & txtCommon.Text
        ElseIf txt_input_id = 3 Then
            lblTitle.Text = lblvalues3.Text & " = " & txtCommon.Text
        ElseIf txt_input_id = 4 Then
            lblTitle.Text = lblvalues4.Text & " = " & txtCommon.Text
        End If
    End Sub

    ''' <summary>
    ''' Opens the shared entry panel for the input chosen by txt_input_id, copying that input's
    ''' value into txtCommon and the title; e.g. label "Vin" with an empty box gives "Vin = " and an
    ''' empty txtCommon. Setting txtCommon.Text raises txtCommon_TextChanged when the text changes,
    ''' which writes the same title again.
    ''' </summary>
    Public Sub panel_invoke()
        If txt_input_id = 1 Then
            If Len(txtValues1.Text) > 0 Then
                lblTitle.Text = lblvalues1.Text & " = " & txtValues1.Text
                txtCommon.Text = txtValues1.Text
            Else
                lblTitle.Text = lblvalues1.Text & " = "
                txtCommon.Text = ""
            End If
        End If
        If txt_input_id = 2 Then
            If Len(txtValues2.Text) > 0 Then
                lblTitle.Text = lblvalues2.Text & " = " & txtValues2.Text
                txtCommon.Text = txtValues2.Text
            Else
                lblTitle.Text = lblvalues2.Text & " = "
                txtCommon.Text = ""
            End If
        End If
        If txt_input_id = 3 Then
            If Len(txtValues3.Text) > 0 Then
                lblTitle.Text = lblvalues3.Text & " = " & txtValues3.Text
                txtCommon.Text = txtValues3.Text
            Else
                lblTitle.Text = lblvalues3.Text & " = "
                txtCommon.Text = ""
            End If
        End If
        If txt_input_id = 4 Then
            If Len(txtValues4.Text) > 0 Then
                lblTitle.Text = lblvalues4.Text & " = " & txtValues4.Text
                txtCommon.Text = txtValues4.Text
            Else
                lblTitle.Text = lblvalues4.Text & " = "
                txtCommon.Text = ""
            End If
        End If
        ' The panel is shown, raised and pinned at (0, 34) on every call, so it appears in one
        ' place whichever input opened it.
        Pnlkeybrdnew.Visible = True
        Pnlkeybrdnew.BringToFront()
        Pnlkeybrdnew.Top = 34
        Pnlkeybrdnew.Left = 0
    End Sub


End Class

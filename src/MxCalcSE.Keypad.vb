' Builds and drives a calculator keypad on a form. On load it creates 43 hidden picture buttons
' and wires them all to one click router. The form size sets the device type and the layout
' routine. The router lazily builds a 13-button menu panel, then dispatches on each button's text.
' Key text goes into whichever entry box has focus. Every non-menu command is ignored while the
' menu panel is showing. Menu_Click needs Create_Panel to run before Load_buttons, because
' Load_buttons fills the Menubtn array that Create_Panel allocates.
Imports InTheHand.Data
Imports InTheHand.Data.Provider
Imports System.Data
Imports System.Windows.Forms.Form
Imports C1.CF.C1FlexGrid

Imports System.Windows.Forms
Imports System.Drawing

Partial Public Class MxCalcSE
    Inherits System.Windows.Forms.Form


#Region "Screen_Resize"

    ''' <summary>
    ''' Connects first, then builds the keypad, loads data, picks a layout from the form size, and
    ''' sets the indicator images. Any exception in the block is shown in a message box, and
    ''' bool_Intialize is then left unset.
    ''' </summary>
    Private Sub MxCalcSE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Initialize_App.Connect()
        Try
            Dim i As Integer

            ' ReDim to 42 gives 43 elements (indexes 0 to 42), which matches the loop bound below.
            ReDim pbtn(42)

            i = 0
            Do While i <= 42
                pbtn(i) = New PictureButton
                Me.Controls.Add(pbtn(i))
                pbtn(i).Visible = False
                ' Every keypad button shares Execute, which tells them apart by their Text.
                AddHandler Me.pbtn(i).Click, AddressOf Execute
                i = i + 1
            Loop


            Load_Data()

            ' A 240x294 or 320x214 form is device type 1 and gets the image layout. The three
            ' square-ish sizes are type 2 and get the Square layout. Any other size sets neither.
            If (Me.Height = 294 And Me.Width = 240) Or (Me.Height = 214 And Me.Width = 320) Then
                Me.WindowState = FormWindowState.Normal
                Module2.Device_Type = 1
                Load_Images()
            ElseIf (Me.Height = 240 And Me.Width = 240) Or (Me.Height = 240 And Me.Width = 214) Or (Me.Height = 214 And Me.Width = 240) Then
                Me.WindowState = FormWindowState.Maximized
                Module2.Device_Type = 2
                Square()
            End If


            Set_Display()
            lstInfo.Visible = False
            Pic_Left.Image = ImageList2.Images(0)
            Pic_Right.Image = ImageList2.Images(1)

            ' The image index is offset by the current angle and decimal modes, so the indicator
            ' follows the stored setting.
            Pic_Angle.Image = ImageList2.Images(Module2.Angle_Type + 5)
            Pic_Dec.Image = ImageList2.Images(Module2.Dec_Type + 2)
            Pic_Info.Image = ImageList1.Images(0)
            Pic_Tip.Image = ImageList2.Images(8)
            txtVal.Height = 41


            txtVal.Focus()
            ' Puts the caret at the end of the text, so the first key press appends instead of
            ' inserting at the start.
            txtVal.Select(txtVal.Text.Length, 0)
            Me.Refresh()

            ' Set only after every step above succeeds.
            bool_Intialize = True
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Routes every keypad click by the button's Text. The menu panel is created on the first
    ''' click. Except for MENU, each branch acts only while the menu panel is hidden, so taps behind
    ''' an open menu do nothing.
    ''' </summary>
    Private Sub Execute(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If bool_MenuPnl = False Then
            Create_Panel()
        End If

        Dim btn As PictureButton = sender
        Dim str As String = btn.Text
        If str = "MENU" Then
            ' Menu buttons get their images on the first MENU press only. Create_Panel has already
            ' run above, so Menubtn exists.
            If bool_Menu = False Then
                Load_buttons()
            End If

            If Panel_Menu.Visible = False Then
                Panel_Menu.Visible = True
                ' Repositions the panel each time it is shown, then raises it above the keypad
                ' buttons.
                Set_Location_Menu()
                Panel_Menu.BringToFront()
            Else
                Panel_Menu.Visible = False
            End If
            Exit Sub
        ElseIf str = "0" Or str = "1" Or str = "2" Or str = "3" Or str = "4" Or str = "5" Or str = "6" Or str = "7" Or str = "8" Or str = "9" Or str = "+" Or str = "-" Or str = "/" Or str = "*" Or str = "." Then
            If Panel_Menu.Visible = False Then
                Set_TextValue(btn.Text)
            End If
            Exit Sub
        ElseIf str = "sqrt(" Or str = "recip(" Or str = "^" Or str = "sqr(" Or str = "fact(" Or str = "cube(" Or str = "exp(" Or str = "log(" Or str = "log10(" Or str = "log2(" Or str = "croot(" Or str = "/100" Then
            If Panel_Menu.Visible = False Then
                Set_TextValue(btn.Text)
            End If

            Exit Sub
        ElseIf str = "sin(" Or str = "cos(" Or str = "tan(" Or str = "cot(" Or str = "sec(" Or str = "csc(" Or str = "asin(" Or str = "acos(" Or str = "atan(" Or str = "acot(" Or str = "asec(" Or str = "acsc(" Then    '12
            If Panel_Menu.Visible = False Then
                Set_TextValue(btn.Text)
            End If

            Exit Sub
        ElseIf str = "sinh(" Or str = "cosh(" Or str = "tanh(" Or str = "coth(" Or str = "sech(" Or str = "csch(" Or str = "asinh(" Or str = "acosh(" Or str = "atanh(" Or str = "acoth(" Or str = "asech(" Or str = "acsch(" Then  '12
            If Panel_Menu.Visible = False Then
                Set_TextValue(btn.Text)
            End If

            Exit Sub

        ElseIf str = "NPER" Or str = "RATE" Or str = "PV" Or str = "PMT" Or str = "FV" Or str = "PPMT" Or str = "SYD" Or str = "SLN" Or str = "DDB" Then  '9
            If Panel_Menu.Visible = False Then
                Finance_Click(btn.Text)
            End If
            Exit Sub
        ElseIf str = "LOAN" Then
            If Panel_Menu.Visible = False Then
                Loan_Click()
            End If
            Exit Sub
        ElseIf str = "AMORT" Then
            If Panel_Menu.Visible = False Then
                Amort_Click()
            End If
            Exit Sub

        ElseIf str = "SD_SSD" Or str = "MEAN_MEDIAN" Or str = "SUMX_SUMX2" Or str = "AVD_MD" Or str = "DSQ_GM" Or str = "MIN_MAX" Or str = "FACT_N" Or str = "NZ_nCr" Or str = "Z_nPr" Then
            If Panel_Menu.Visible = False Then
                Statistics_Click(btn.Text)
            End If
            Exit Sub
        ElseIf str = "SHIFT" Then
            If Panel_Menu.Visible = False Then
                cmdShift_Click()
            End If
            Exit Sub
        ElseIf str = "DATA" Then
            If Panel_Menu.Visible = False Then
                Data_Click()
            End If
            Exit Sub
        ElseIf str = "COMMA" Then
            If Panel_Menu.Visible = False Then
                Set_TextValue(",")
            End If
            Exit Sub
        ElseIf str = "CLEAR" Then
            If Panel_Menu.Visible = False Then
                Clear_Click()
            End If
            Exit Sub
        ElseIf str = "CHS" Then
            If Panel_Menu.Visible = False Then
                Change_Sign()
            End If
            Exit Sub
        ElseIf str = "M+" Then
            If Panel_Menu.Visible = False Then
                Memoryplus_Click()
            End If
            Exit Sub
        ElseIf str = "MR" Then
            If Panel_Menu.Visible = False Then
                MemoryRecall_Click()
            End If
            Exit Sub
        ElseIf str = "=" Then
            If Panel_Menu.Visible = False Then
                EqualTo_Click()
            End If
            Exit Sub
        ElseIf str = "OTH12" Then
            If Panel_Menu.Visible = False Then
                ' This left action runs only when Module2.bool_Ptrt is set. The right action has
                ' no such check.
                If Module2.bool_Ptrt = False Then Exit Sub
                Pic_Left_Click(sender, e)
            End If
            Exit Sub
        ElseIf str = "OTH13" Then
            If Panel_Menu.Visible = False Then
                Pic_Right_Click(sender, e)
            End If
            Exit Sub
        ElseIf str = "OTH14" Then
            If Panel_Menu.Visible = False Then
                MemoryCancel_Click()
            End If
            Exit Sub
        ElseIf str = "OTH15" Then
            If Panel_Menu.Visible = False Then
                MemorySet_Click()
            End If
            Exit Sub
        ElseIf str = "MID16" Then
            If Panel_Menu.Visible = False Then
                ' Replaces the current selection in txtVal with the exponent marker from Exponent.
                txtVal.SelectedText = Exponent(txtVal.Text)
            End If
            Exit Sub

        ElseIf str = "MID17" Then
            If Panel_Menu.Visible = False Then
                ' Toggles Panel4. Its location is set before it is shown, and it is raised over
                ' the keypad.
                If Panel4.Visible = True Then
                    Panel4.Visible = False
                ElseIf Panel4.Visible = False Then
                    Set_location_K()
                    Panel4.Visible = True
                    Panel4.BringToFront()

                End If

            End If
            Exit Sub
        ElseIf str = "MID18" Then
            If Panel_Menu.Visible = False Then
                Set_TextValue("(")
            End If
            Exit Sub
        ElseIf str = "MID19" Then
            If Panel_Menu.Visible = False Then
                Set_TextValue(")")
            End If
            Exit Sub

        ElseIf str = "MID20" Then
            If Panel_Menu.Visible = False Then
                Delete_Click()
            End If
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' With text present this returns "E", and with an empty box it returns "1E", so the exponent
    ''' always has a mantissa in front of it. If the text already has an E and a conversion field
    ''' has focus, the function returns early without assigning a result.
    ''' </summary>
    Public Function Exponent(ByVal str As String) As String
        If InStr(str, "E") And ((txt_From.Focused = True) Or (txt_To.Focused = True)) Then Exit Function
        If Len(str) > 0 Then
            str = "E"
        Else
            str = "1E"
        End If
        Exponent = str

    End Function
    ''' <summary>
    ''' Writes key text into txt_From or txt_To when one has focus, and otherwise into txtVal,
    ''' replacing any selection. The two conversion boxes accept only digits, a single decimal
    ''' point, and + or -. txtVal accepts any key text.
    ''' </summary>
    Public Sub Set_TextValue(ByVal btn_text As String)
        txtinput.Text() = ""

        If txt_From.Focused = True Then
            ' InStr is 1-based, so the test matches when the caret sits just after the E. For
            ' example, with "1E" the result is 2 and SelectionStart is 2, so pressing 5 gives
            ' "1E+5". The SelectionStart > 0 check stops a missing E (InStr 0) from matching a
            ' caret at the start.
            If InStr(txt_From.Text, "E") = txt_From.SelectionStart And txt_From.SelectionStart > 0 And IsNumeric(btn_text) Then
                txt_From.SelectedText = "+" & btn_text
            ElseIf IsNumeric(btn_text) Or (btn_text = "." And InStr(txt_From.Text, ".") = 0) Or btn_text = "+" Or btn_text = "-" Then
                txt_From.SelectedText = btn_text
            End If

        ElseIf txt_To.Focused = True Then
            If InStr(txt_To.Text, "E") = txt_To.SelectionStart And txt_To.SelectionStart > 0 And IsNumeric(btn_text) Then
                txt_To.SelectedText = "+" & btn_text
            ElseIf IsNumeric(btn_text) Or (btn_text = "." And InStr(txt_To.Text, ".") = 0) Or btn_text = "+" Or btn_text = "-" Then
                txt_To.SelectedText = btn_text
            End If
        Else
            If InStr(txtVal.Text, "E") = txtVal.SelectionStart And txtVal.SelectionStart > 0 And IsNumeric(btn_text) Then
                txtVal.SelectedText = "+" & btn_text
            Else
                txtVal.SelectedText = btn_text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chooses the landscape or portrait layout from the primary screen's width and height. Errors
    ''' from either layout are caught and held in ex_ without being shown.
    ''' </summary>
    Public Sub Load_Images()

        Dim ex_ As Exception

        Try

            If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then
                Landscape()
            Else
                Potrait()
            End If

        Catch ex As Exception
            ex_ = ex
        End Try

    End Sub

    ''' <summary>
    ''' Builds the menu panel once: a 230x200 panel with 13 buttons, all routed to Menu_Click. The
    ''' panel starts hidden. Setting bool_MenuPnl stops Execute from building it again. Button
    ''' images and positions come later from Load_buttons.
    ''' </summary>
    Public Sub Create_Panel()
        Panel_Menu = New System.Windows.Forms.Panel
        Dim i As Integer
        With Panel_Menu
            .Bounds = New Rectangle(1, 2, 230, 200)
        End With
        Me.Controls.Add(Panel_Menu)
        Panel_Menu.BringToFront()
        Panel_Menu.Visible = False

        ReDim Menubtn(12)

        For i = 0 To 12
            Menubtn(i) = New PictureButton
            Panel_Menu.Controls.Add(Menubtn(i))
            AddHandler Me.Menubtn(i).Click, AddressOf Menu_Click
        Next

        bool_MenuPnl = True
    End Sub

    ''' <summary>
    ''' Lays out the 13 menu buttons and cuts each one's normal and pressed images from the skin's
    ''' two menu bitmaps at the button's own offset. Skin 0 and skin 1 use different files.
    ''' </summary>
    Public Sub Load_buttons()
        Dim i As Integer
        Dim bmp As Bitmap = Nothing, bmp_Pressed As Bitmap = Nothing

        If Module2.Curr_Skin = 0 Then
            bmp = New Bitmap(Module2.AppPath() & "/Menu.gif")
            bmp_Pressed = New Bitmap(Module2.AppPath() & "/Menu_Pressed.gif")
        ElseIf Module2.Curr_Skin = 1 Then
            bmp = New Bitmap(Module2.AppPath() & "/Menu1.gif")
            bmp_Pressed = New Bitmap(Module2.AppPath() & "/Menu_Pressed1.gif")
        End If

        int_Height = 50
        int_Width = 77

        Dim str As String
        Dim x As Integer = 0
        Dim y As Integer = 0
        str = "Menu_"

        For i = 0 To 8
            ' Three 77-wide buttons per row. The fourth would start at x=231, which is past 230,
            ' so it wraps to x=0, y=50. Buttons 0 to 8 fill rows at y 0, 50 and 100.
            If x > 230 Then
                x = 0
                y = y + 50
            End If
            Menubtn(i).Visible = True
            Menubtn(i).Text = str & CStr(i)
            Menubtn(i).Bounds = New Rectangle(x, y, int_Width, int_Height)
            Menubtn(i).ForeColor = Color.Black
            Menubtn(i).BackgroundImage = Copy(bmp, x, y)
            Menubtn(i).PressedImage = Copy(bmp_Pressed, x, y)
            x = x + 77
        Next

        ' Buttons 9 to 12 form a bottom row at y=150, 58 wide each, at x 0, 58, 116 and 174,
        ' spanning 232 pixels.
        int_Height = 50
        int_Width = 58
        x = 0
        y = 150

        For i = 9 To 12
            Menubtn(i).Visible = True
            Menubtn(i).Text = str & CStr(i)
            Menubtn(i).Bounds = New Rectangle(x, y, int_Width, int_Height)
            Menubtn(i).ForeColor = Color.Black
            Menubtn(i).BackgroundImage = Copy(bmp, x, y)
            Menubtn(i).PressedImage = Copy(bmp_Pressed, x, y)
            x = x + 58
        Next

        ' The source bitmaps are disposed once every button has been given its cut-out images.
        If bmp IsNot Nothing Then bmp.Dispose()
        If bmp_Pressed IsNot Nothing Then bmp_Pressed.Dispose()

        ' Marks the images as loaded so Execute calls this only once, and leaves the panel hidden
        ' for the caller to show.
        bool_Menu = True
        Panel_Menu.Visible = False
    End Sub

#End Region

End Class

Imports InTheHand.Data.Adoce
Imports InTheHand.AdoceNet

Public Class Webmoney

    Dim CurrURL As String  'stores the yahoo URL according to Symbols entered

    Dim ht As System.Collections.Hashtable

    ''' <summary>
    ''' Holds "1", "2" or "3" to record which of the three currency buttons opened lstcurrency;
    ''' lstcurrency_SelectedIndexChanged compares it to decide which slot gets the chosen currency.
    ''' </summary>
    Public btninx As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' FitScreen runs after InitializeComponent so that the designer's controls already exist
        ' when it is called.
        FitScreen(Me)

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Shared by Get_Factor, which turns a stored rate into a Double, and by the textsum methods,
    ''' which evaluate each column's amounts joined with "+".
    ''' </summary>
    Dim MyParser As New clsExpressionParser
    'Counter
    Dim i As Integer = 0
    Public inputtext As Double
    ''' <summary>
    ''' Converted1 and Converted2 are the ratios that Calculate_Conversions derives from from_Fact
    ''' and Factor; the TextChanged handlers multiply the typed amount by them to fill the other two
    ''' boxes of the row.
    ''' </summary>
    Public FromFactor, ToFactor1, ToFactor2 As Double
    Public Converted1, Converted2 As Double
    ''' <summary>
    ''' sym and rate carry one parsed quote from the Update_Click loop into add_data, which reads
    ''' them instead of taking parameters.
    ''' </summary>
    Dim sym, rate, vf1, vf2, vf3, vf4 As String
    Public bolSucess As Boolean = False
    Dim ds As DataSet
    Dim cmd As AdoceCommand
    Dim dreader As AdoceDataReader
    ''' <summary>
    ''' Each flag marks the column of the box that has focus; each Find_Focus method sets exactly
    ''' one of them, and all three keep their old values when no box of that method's row is
    ''' focused.
    ''' </summary>
    Dim got_Focus_Col1, got_Focus_Col2, got_Focus_Col3 As Boolean
    ''' <summary>
    ''' Stays False until Initialize_Form finishes, so Webmoney_Resize ignores resizes that happen
    ''' while the form and its keypad are still being built.
    ''' </summary>
    Dim bool_Initialize As Boolean
    ''' <summary>
    ''' from_Fact names the column the amount is converted from, read by Calculate_Conversions;
    ''' combo_Fact names the ComboBox4 choice, read by symbolvalue.
    ''' </summary>
    Dim from_Fact, combo_Fact As frm_Factor
    ''' <summary>
    ''' Indexes 0, 1 and 2 hold the stored rates of the base, first and second currency, in the same
    ''' order as the ComboBox4 items.
    ''' </summary>
    Dim Factor(3) As Double
    ''' <summary>
    ''' Sixteen keypad buttons after Create_Keypad: 0 to 2 are update, clear and delete, 3 opens the
    ''' menu, and 4 to 15 are the digit, point and sign keys.
    ''' </summary>
    Dim btn_Keypad() As PictureButton
    Dim Menubtn() As PictureButton
    ''' <summary>
    ''' Size of the button being built and of the bitmap section Copy cuts; Create_Keypad and
    ''' Load_buttons reset these fields before each group of buttons.
    ''' </summary>
    Dim int_width As Integer
    Dim int_height As Integer
    ''' <summary>
    ''' Becomes True once Load_buttons has given the menu buttons their images, so the menu bitmaps
    ''' are loaded only on the first menu press.
    ''' </summary>
    Dim bool_Menu As Boolean

    'Get Applications path
    Private Function GetAppPath() As String

        Dim strAppPath As String = String.Empty


        ' CodeBase is the location of the running assembly; GetDirectoryName strips the file name
        ' and leaves the folder the program runs from.
        strAppPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase)
        Return strAppPath

    End Function

    'Gets the Latest currency value
    Function GetcurrencyLatest(ByVal fcurrsym As String, ByVal scurrsym As String) As String

        'Build the Yahoo Finance URL for the currency pair
        Const dlimit As String = "http://finance.yahoo.com/d/quotes.csv?f=sl1d1t1c1ohgv&e=.csv&s="
        ' The pair symbol is the two codes plus "=X". USD and EUR give USDEUR=X. The "QuoteURL"
        ' setting of the program's .config may point the address elsewhere.
        CurrURL = QuoteAddress(dlimit) + fcurrsym + scurrsym + "=X"

        ' Holds the raw CSV reply, or Nothing when RequestWebData failed, and the caller gets that
        ' value unchanged.
        Dim weburl As String

        'Make request to web server that reads the URL
        weburl = RequestWebData(CurrURL)
        Return weburl
    End Function

    'Reads the Yahoo Finance web page according to entered symbols . URL expected:
    'e.g. http://finance.yahoo.com/d/quotes.csv?s=USDEUR=X&f=sl1d1t1c1ohgv&e=.csv
    Public Function RequestWebData(ByVal pstrURL As String) As String

        ' Any failure, such as no route to the server or a bad reply, is swallowed and the
        ' function ends without a Return, so the caller receives Nothing rather than an exception.
        Try
            'Open connection to URL Stream
            Dim objStreamReader As System.IO.StreamReader
            Dim objWebReq As System.Net.WebRequest = System.Net.WebRequest.Create(pstrURL)
            ' GetResponse blocks until the server answers, so the form does not repaint during
            ' each request.
            Dim objWebResp As System.Net.WebResponse = objWebReq.GetResponse

            objStreamReader = New System.IO.StreamReader(objWebResp.GetResponseStream)

            Dim strData As String

            strData = objStreamReader.ReadToEnd
            ' The reader is closed before the response so that the stream and then the connection
            ' are both released before the text is returned.
            objStreamReader.Close()
            objWebResp.Close()
            Return strData

        Catch : End Try

    End Function

    ''Main code. In here we get the currency value from the Web and insert it into Pocket Access

    Private Sub Update_Click()
        Dim seperated() As String
        Dim dotstr, wstr, lstr As String
        lstr = "Updating Currency Values"

        ' The connection is checked before anything else, so without one nothing is downloaded and
        ' the table keeps its current rates.
        If (Not (cDetectInternet.DetectInternet())) Then
            MsgBox("An Internet connection is not available.Please synchronize your device or make sure an Internet connection is available")
            Exit Sub
        Else
            INICURR()
            INICURR()
            pnl_web.Visible = True
            pnl_web.BringToFront()
            pnl_web.Refresh()
            ' The bar's maximum equals the 133 passes of the loop, with one step per currency, so
            ' it reaches Maximum only when every currency was processed.
            ProgressBar1.Maximum = 133
            ProgressBar1.Value = 0
            Try
                ' The loop uses the class-level counter i, and the index runs over CURRARR entries
                ' 0 to 132, so that array must hold at least 133 codes by now.
                For i = 0 To 132
                    'reading currency values from web
                    wstr = GetcurrencyLatest("USD", CURRARR(i))
                    ' Per the f= list (s, l1, d1, t1, ...), field 0 is the quoted pair symbol,
                    ' field 1 the last price and field 3 the time. Text fields come in quotes.
                    seperated = wstr.Split(",")
                    ' The symbol field keeps its quotes, so for "USDEUR=X" in quotes, index 0 is
                    ' the quote, 1 to 3 are USD and 4 to 6 are EUR: sym becomes "EUR", the target
                    ' code that names the table row.
                    sym = seperated(0).Substring(4, 3)
                    ' The rounded Double is stored as text, for example 0.91837 becomes "0.918"; a
                    ' price that isn't a number makes CDbl throw and ends the loop at the Catch.
                    rate = Math.Round(CDbl(seperated(1)), 3)
                    If i = 0 Then
                        ' Only the first quote's time is kept, as the update time for the whole
                        ' batch shown in lbldate.
                        updt_time = DateTime.Parse(seperated(3).Trim(""""c))
                    End If
                    'inserting to table
                    add_data()
                    With ProgressBar1
                        .Value = .Value + 1
                    End With
                    ' dotstr is empty when i is a multiple of 6 and gains one dot on each other
                    ' pass, so the label cycles through zero to five trailing dots.
                    If i Mod 6 = 0 Then
                        dotstr = ""
                    Else
                        dotstr = dotstr + "."
                    End If
                    Label1.Text = lstr + dotstr
                    Label1.Refresh()
                Next
                ' The panel is hidden here only after a full run; an aborted run hides it in the
                ' Catch instead.
                If ProgressBar1.Value = ProgressBar1.Maximum Then
                    pnl_web.Visible = False
                End If
            Catch ex As Exception
                pnl_web.Visible = False
            End Try

            ' The factors are read back from the table so that later conversions use the new
            ' rates, and selecting item 0 afresh shows them in the rate boxes.
            lbldate.Text = updt_time
            Factor(0) = Get_Factor(btnbase.Text)
            Factor(1) = Get_Factor(btncurr1.Text)
            Factor(2) = Get_Factor(btncurr2.Text)
            ComboBox4.SelectedIndex = -1
            ComboBox4.SelectedItem = ComboBox4.Items.Item(0)

            MsgBox("Currency updated")

        End If
    End Sub
    Private Sub add_data()

        ' Errors are ignored, so a currency with no row in tbUnitsnshort leaves the table
        ' unchanged and the update moves on.
        Try
            rec2 = New InTheHand.AdoceNet.Recordset
            ' Quotes in the code are doubled so that it stays inside the SQL string literal, and
            ' the recordset is opened with optimistic locking so that its field can be written.
            rec2.Open("Select * from tbUnitsnshort  where UName = '" & Replace(sym, "'", "''") & "' ", con1, LockType.Optimistic, CommandType.Text)
            rec2.Update()
            ' A zero rate is stored as 1, so the stored factor never becomes zero; zero would
            ' break the divisions in Calculate_Conversions and symbolvalue.
            If rate = "0" Then
                ' The third column (index 2) holds the rate; Get_Factor reads the same column
                ' back.
                rec2.Fields(2).Value = 1
            Else
                rec2.Fields(2).Value = rate
            End If
            rec2.Update()
            rec2.Close()
        Catch ex As Exception

        End Try
    End Sub
    Public Sub initializeAvailableCurrencies()
        Dim v1 As Integer
        INICurrency()
        For v1 = 0 To 132
            ' Items are added in array order, so the list index is used as the CURRARR index in
            ' lstcurrency_SelectedIndexChanged; CURRARRAY and CURRARR must therefore list the
            ' currencies in the same order.
            lstcurrency.Items.Add(CURRARRAY(v1))
        Next
        lstcurrency.SelectedItem = lstcurrency.Items.Item(0)
        lstcurrency.Refresh()
        ' Restores the normal cursor after the list is filled.
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub frmcurr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error during loading is swallowed, so the form still opens with whatever steps
        ' finished before it.
        Try
            initializeAvailableCurrencies()

            INICURR()

            btnbase.Text = "USD"
            btncurr1.Text = "EUR"
            btncurr2.Text = "JPY"
            Label2.Text = btncurr1.Text
            Label3.Text = btncurr2.Text
            pnl_web.Visible = False
            ' The rate boxes start with the stored factors of EUR and JPY; Factor(0) is set to 1
            ' instead of being read, so the base counts as a factor of 1.
            txtcurr1.Text = Get_Factor(Label2.Text)
            txtcurr2.Text = Get_Factor(Label3.Text)
            Factor(0) = 1
            ' The text is converted back into a Double, so Factor(1) and Factor(2) hold the same
            ' values the boxes show.
            Factor(1) = txtcurr1.Text
            Factor(2) = txtcurr2.Text
            from_Fact = frm_Factor.combo1
            ' ComboBox4 holds the three codes in slot order: 0 base, 1 first, 2 second;
            ' lstcurrency_SelectedIndexChanged replaces items in place to keep that order.
            ComboBox4.Items.Insert(0, btnbase.Text)
            ComboBox4.Items.Insert(1, btncurr1.Text)
            ComboBox4.Items.Insert(2, btncurr2.Text)
            ' Selecting item 0 raises ComboBox4_SelectedIndexChanged, which fills Label2, Label3
            ' and both rate boxes through symbolvalue.
            ComboBox4.SelectedItem = ComboBox4.Items.Item(0)
            lbldate.Text = updt_time
            ' Runs last, so the keypad and menu are built once the data on the form is in place.
            Initialize_Form()
        Catch ex As Exception

        End Try

    End Sub
    Public Sub Initialize_Form()
        ' The buttons must exist before Load_Images positions them, because
        ' Set_Location_Solver_NumericPad indexes btn_Keypad.
        Create_Keypad()
        Create_Menu()
        If Curr_Skin = 0 Then
            apply_style(Color.FromArgb(82, 118, 135))
        ElseIf Curr_Skin = 1 Then
            apply_style(Color.FromArgb(128, 128, 128))
        End If
        ' And binds tighter than Or, so this tests for 240 by 294 or 320 by 214; the next test
        ' covers 240 by 240, 214 by 240 and 240 by 214, and any other size leaves Device_Type
        ' unchanged and the buttons where Create_Keypad put them.
        If Me.Height = 294 And Me.Width = 240 Or Me.Height = 214 And Me.Width = 320 Then
            'just portrait mode
            Me.WindowState = FormWindowState.Normal
            Device_Type = 1
            Load_Images()
        ElseIf Me.Height = 240 And Me.Width = 240 Or Me.Height = 240 And Me.Width = 214 Or Me.Height = 214 And Me.Width = 240 Then
            ' square mode
            Me.WindowState = FormWindowState.Maximized
            Device_Type = 2
            Load_Images()
        End If
        ' From now on Webmoney_Resize repositions the keypad when the form size changes.
        bool_Initialize = True
    End Sub
    Public Sub Load_Images()
        Try
            ' A wide screen clears bool_Ptrt and a tall one sets it; a square screen keeps its
            ' previous value and still repositions the buttons.
            If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then
                bool_Ptrt = False
                Set_Location_Solver_NumericPad()
            Else
                If (Screen.PrimaryScreen.Bounds.Width) < (Screen.PrimaryScreen.Bounds.Height) Then
                    bool_Ptrt = True
                    Set_Location_Solver_NumericPad()
                Else
                    Set_Location_Solver_NumericPad()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Set_Location_Solver_NumericPad()
        Dim int_x, int_y, i As Integer
        ' Device_Type 1 uses bool_Ptrt to pick a portrait or landscape layout; 2 moves the rate
        ' row and the keypad up; any other value moves nothing.
        Select Case Device_Type
            Case 1
                If bool_Ptrt Then
                    ' The four top buttons sit 53 px apart at x 3, 56, 109 and 162 on row 190.
                    int_x = 3
                    int_y = 190
                    For i = 0 To 3
                        btn_Keypad(i).Top = int_y
                        btn_Keypad(i).Left = int_x
                        int_x = int_x + 53
                    Next
                    int_x = 3
                    int_y = 218
                    For i = 4 To 15
                        ' With a 39 px step, x runs 3, 42, 81, 120, 159, 198 and then reaches 237,
                        ' which is past 234, so six keys fit per row, on rows 218 and 245.
                        If int_x > 234 Then
                            int_x = 3
                            int_y = int_y + 27
                        End If
                        btn_Keypad(i).Top = int_y
                        btn_Keypad(i).Left = int_x
                        int_x = int_x + 39
                    Next
                Else
                    int_x = 3
                    int_y = 186
                    For i = 0 To 3
                        btn_Keypad(i).Top = int_y
                        btn_Keypad(i).Left = int_x
                        int_x = int_x + 53
                    Next
                    ' In landscape the keys move to the right edge: x 242 and 281 fit, 320 passes
                    ' 282, so two keys per row on six rows from y 21 to 156.
                    int_x = 242
                    int_y = 21
                    For i = 4 To 15
                        If int_x > 282 Then
                            int_x = 242
                            int_y = int_y + 27
                        End If
                        btn_Keypad(i).Top = int_y
                        btn_Keypad(i).Left = int_x
                        int_x = int_x + 39
                    Next
                End If
            Case 2
                ' On square screens the base selector, the rate boxes and their labels share one
                ' row at y 138 so the keypad fits below them.
                ComboBox4.Top = 138
                ComboBox4.Left = 4
                ComboBox4.Width = 46
                txtcurr1.Top = 138
                txtcurr1.Left = 51
                txtcurr1.Width = 60
                txtcurr1.Height = 20
                Label2.Top = 140
                Label2.Left = 113
                Label2.Width = 32
                txtcurr2.Top = 138
                txtcurr2.Left = 145
                txtcurr2.Width = 60
                txtcurr2.Height = 20
                Label3.Top = 140
                Label3.Left = 207
                Label3.Width = 32
                int_x = 3
                int_y = 159
                For i = 0 To 2
                    btn_Keypad(i).Top = int_y
                    btn_Keypad(i).Left = int_x
                    int_x = int_x + 53
                Next
                int_y = 159
                int_x = 163
                ' The menu button keeps its own spot at x 163, to the right of the three function
                ' buttons.
                btn_Keypad(3).Top = int_y
                btn_Keypad(3).Left = int_x
                int_x = 3
                int_y = 186
                For i = 4 To 15
                    If int_x > 234 Then
                        int_x = 3
                        int_y = int_y + 27
                    End If
                    btn_Keypad(i).Top = int_y
                    btn_Keypad(i).Left = int_x
                    int_x = int_x + 39
                Next
        End Select
    End Sub
    Public Sub apply_style(ByVal color1 As Color)
        Me.BackColor = color1
    End Sub
    Public Sub Create_Keypad()
        Dim int_x, int_y As Integer
        Dim img, img_press As Bitmap
        If Curr_Skin = 0 Then
            img = New Bitmap(AppPath() & "/Function.gif")
            img_press = New Bitmap(AppPath() & "/FunctionPressed.gif")
        Else
            img = New Bitmap(AppPath() & "/Function1.gif")
            img_press = New Bitmap(AppPath() & "/FunctionPressed1.gif")
        End If
        ' ReDim with 15 gives 16 buttons, indexes 0 to 15.
        ReDim btn_Keypad(15)
        For i = 0 To 15
            'Can be load from the design time itself
            btn_Keypad(i) = New PictureButton()
            Me.Controls.Add(btn_Keypad(i))
            ' Every key shares KeyPad_Click, which tells them apart by their Text, so each
            ' button's Text serves as its identifier.
            AddHandler btn_Keypad(i).Click, AddressOf KeyPad_Click
        Next

        int_height = 26
        int_width = 52
        ' img_x passes 200 after each button, so the three function buttons are cut from a single
        ' column of the image: (161, 82), (161, 109) and (161, 136).
        Dim img_x As Integer = 161
        Dim img_y As Integer = 82
        int_x = 3
        int_y = 190
        For i = 0 To 2
            If img_x > 200 Then
                img_x = 161
                img_y = img_y + 27
            End If
            btn_Keypad(i).Visible = True
            ' "btn_0", "btn_1" and "btn_2" are the texts KeyPad_Click matches to run update, clear
            ' and delete.
            btn_Keypad(i).Text = "btn_" & i
            btn_Keypad(i).Bounds = New Rectangle(int_x, int_y, int_width, int_height)
            btn_Keypad(i).ForeColor = Color.Black
            btn_Keypad(i).BackgroundImage = Copy(img, img_x, img_y)
            btn_Keypad(i).PressedImage = Copy(img_press, img_x, img_y)
            int_x = int_x + 53
            img_x = img_x + 53
        Next

        int_height = 26
        int_width = 38
        img_x = 2
        img_y = 511
        int_x = 3
        int_y = 218
        For i = 4 To 15
            ' The source image wraps after x 197, so it holds six keys per row, 39 px apart, from
            ' y 511; the on-screen row moves 21 px here, and Set_Location_Solver_NumericPad later
            ' sets the final positions.
            If img_x > 200 Then
                img_x = 2
                img_y = img_y + 27
                int_x = 3
                int_y = int_y + 21
            End If
            btn_Keypad(i).Visible = True
            ' i - 3 gives "1" to "12" for keys 4 to 15, and keys 13 to 15 are then renamed "0",
            ' "." and "+/-", so the pad reads 1 to 9, 0, point and sign.
            btn_Keypad(i).Text = i - 3
            btn_Keypad(i).Bounds = New Rectangle(int_x, int_y, int_width, int_height)
            btn_Keypad(i).ForeColor = Color.Black
            btn_Keypad(i).BackgroundImage = Copy(img, img_x, img_y)
            btn_Keypad(i).PressedImage = Copy(img_press, img_x, img_y)
            img_x = img_x + 39
            int_x = int_x + 39
        Next
        If Curr_Skin = 0 Then
            ' The menu button is cut from a different skin bitmap and is wider, 73 px, so
            ' int_width is reset before its Copy calls.
            img = New Bitmap(AppPath() & "/MxCalc_Potrait.gif")
            img_press = New Bitmap(AppPath() & "/MxCalc_PotraitPressed.gif")
        Else
            img = New Bitmap(AppPath() & "/MxCalc_Potrait1.gif")
            img_press = New Bitmap(AppPath() & "/MxCalc_PotraitPressed1.gif")
        End If
        int_height = 26
        int_width = 73
        img_x = 164
        img_y = 43
        int_x = 163
        btn_Keypad(3).Visible = True
        btn_Keypad(3).Text = "btn_Menu"
        btn_Keypad(3).Bounds = New Rectangle(int_x, 190, int_width, int_height)
        btn_Keypad(3).ForeColor = Color.Black
        btn_Keypad(3).BackgroundImage = Copy(img, img_x, img_y)
        btn_Keypad(3).PressedImage = Copy(img_press, img_x, img_y)
        btn_Keypad(13).Text = "0"
        btn_Keypad(14).Text = "."
        btn_Keypad(15).Text = "+/-"
    End Sub
    Public Sub Delete()
        Dim ctl As Control
        Dim txtbox As TextBox

        ' Only controls placed directly on the form are searched, and only the focused TextBox
        ' among them is edited.
        For Each ctl In Me.Controls
            If TypeOf ctl Is TextBox And ctl.Focused Then
                txtbox = ctl

                ' Works like a backspace: with "123" and the caret at 2, the character at index 1
                ' is removed, leaving "13"; at position 0 the character after the caret is removed
                ' instead.
                If txtbox.SelectionStart > 0 Then
                    txtbox.Select(txtbox.SelectionStart - 1, 1)
                    txtbox.SelectedText = ""
                ElseIf txtbox.Text.Length > 0 Then
                    txtbox.Select(txtbox.SelectionStart, 1)
                    txtbox.SelectedText = ""
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Cuts the int_width by int_height section at (Top_X, Top_Y) from srcBitmap into a new bitmap;
    ''' on any error the function returns Nothing and the button has no image.
    ''' </summary>
    Public Function Copy(ByVal srcBitmap As Bitmap, ByVal Top_X As Integer, ByVal Top_Y As Integer) As Bitmap
        Try
            Dim section As New Rectangle(Top_X, Top_Y, int_width, int_height)

            Dim bmp As New Bitmap(int_width, int_height)
            Dim g As Graphics = Graphics.FromImage(bmp)
            ' This DrawImage overload takes a source rectangle in pixels and draws it at 0, 0 of
            ' the new bitmap.
            g.DrawImage(srcBitmap, 0, 0, section, GraphicsUnit.Pixel)
            g.Dispose()

            Copy = bmp
        Catch ex As Exception

        End Try
    End Function
    Private Sub KeyPad_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim btn As PictureButton
            btn = CType(sender, PictureButton)

            ' The button's Text is its identifier; the function and digit keys are ignored while
            ' the menu panel is visible, so taps under the menu do nothing.
            Select Case btn.Text
                Case "btn_Menu"
                    If Not bool_Menu Then
                        Load_buttons()
                    End If
                    ' The menu is repositioned on every press, so it follows any orientation
                    ' change since the last press.
                    Set_Location_Menu()
                    Panel_Menu.Visible = True
                Case "btn_0"
                    If Not Panel_Menu.Visible Then
                        Update_Click()
                    End If
                Case "btn_1"
                    If Not Panel_Menu.Visible Then
                        Clear_Click()
                    End If
                Case "btn_2"
                    If Not Panel_Menu.Visible Then
                        Delete()
                    End If
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", ".", "+/-"
                    If Not Panel_Menu.Visible Then
                        Key_BoardClick(btn.Text)
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Key_BoardClick(ByVal btn_text As String)
        Dim ctl As Control
        Dim txtbox As TextBox
        ' The keypad doesn't write into the total boxes or the rate boxes, only into the nine
        ' amount boxes.
        If TextBox10.Focused = True Or TextBox11.Focused = True Or TextBox12.Focused = True Or txtcurr1.Focused = True Or txtcurr2.Focused = True Then
            Exit Sub
        End If

        For Each ctl In Me.Controls
            If TypeOf ctl Is TextBox And ctl.Focused Then
                txtbox = ctl
                If btn_text = "." Then
                    ' A second decimal point is refused: the point is inserted only when InStr
                    ' finds none already in the text.
                    If InStr(txtbox.Text, ".") <= 0 Then
                        txtbox.SelectedText = btn_text
                    End If
                ElseIf btn_text = "+/-" Then
                    ' Any "-" in the text counts as negative, and the first character is dropped:
                    ' "-5" becomes "5" and "5" becomes "-5"; the caret then goes to the end.
                    If InStr(txtbox.Text, "-") Then
                        txtbox.Text = txtbox.Text.Substring(1)
                        txtbox.Select(txtbox.Text.Length, 0)
                    Else
                        txtbox.Text = "-" & txtbox.Text
                        txtbox.Select(txtbox.Text.Length, 0)
                    End If
                Else
                    ' SelectedText replaces any selection or inserts at the caret, and the change
                    ' raises the box's TextChanged, which runs the conversion.
                    txtbox.SelectedText = btn_text
                End If
            End If
        Next
    End Sub
    Private Sub btnbase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbase.Click
        ' The same button both opens and closes the list; only opening records the slot in btninx.
        If lstcurrency.Visible = False Then
            btninx = 1
            lstcurrency.Visible = True
            lstcurrency.Left = 0
        Else
            lstcurrency.Visible = False
        End If
    End Sub

    Private Sub btncurr1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncurr1.Click
        If lstcurrency.Visible = False Then
            btninx = 2
            lstcurrency.Visible = True
            lstcurrency.Left = 0
        Else
            lstcurrency.Visible = False
        End If
    End Sub

    Private Sub btncurr2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncurr2.Click
        If lstcurrency.Visible = False Then
            btninx = 3
            lstcurrency.Visible = True
            lstcurrency.Left = 0
        Else
            lstcurrency.Visible = False
        End If
    End Sub

    Private Sub lstcurrency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstcurrency.SelectedIndexChanged
        ' A currency chosen from the list is written into the slot recorded in btninx, and the
        ' list hides at the end of this handler.
        INICURR()
        ' No item stays selected while a name is replaced, so selecting one below always raises
        ' ComboBox4's SelectedIndexChanged and the rate boxes follow the new currency.
        ComboBox4.SelectedIndex = -1
        ' A new item is inserted at the slot and the old one, pushed down by one, is removed: with
        ' USD, EUR, JPY and GBP chosen for slot 1, Insert gives USD, GBP, EUR, JPY and RemoveAt(2)
        ' leaves USD, GBP, JPY.
        If btninx = 1 Then
            btnbase.Text = CURRARR(lstcurrency.SelectedIndex)
            ComboBox4.Items.Insert(0, btnbase.Text)
            ComboBox4.Items.RemoveAt(1)
            from_Fact = frm_Factor.combo1
            ' The factor is refreshed before the rows are recalculated, so the conversions below
            ' use the new currency's rate.
            Factor(0) = Get_Factor(btnbase.Text)
            ' Each box of the changed column is focused and its handler called, so Find_Focus
            ' marks that column and every row keeps the amount in that column while its other two
            ' boxes are recalculated.
            TextBox1.Focus()
            TextBox1_TextChanged(sender, e)
            TextBox6.Focus()
            TextBox6_TextChanged(sender, e)
            TextBox9.Focus()
            TextBox9_TextChanged(sender, e)
            ' Reselecting the slot's item raises ComboBox4_SelectedIndexChanged, which refreshes
            ' the labels and rate boxes.
            ComboBox4.SelectedItem = ComboBox4.Items.Item(0)
        ElseIf btninx = 2 Then
            btncurr1.Text = CURRARR(lstcurrency.SelectedIndex)
            ComboBox4.Items.Insert(1, btncurr1.Text)
            ComboBox4.Items.RemoveAt(2)
            from_Fact = frm_Factor.combo2
            Factor(1) = Get_Factor(btncurr1.Text)
            TextBox2.Focus()
            TextBox2_TextChanged(sender, e)
            TextBox5.Focus()
            TextBox5_TextChanged(sender, e)
            TextBox8.Focus()
            TextBox8_TextChanged(sender, e)
            ComboBox4.SelectedItem = ComboBox4.Items.Item(1)
        ElseIf btninx = 3 Then
            btncurr2.Text = CURRARR(lstcurrency.SelectedIndex)
            ComboBox4.Items.Insert(2, btncurr2.Text)
            ComboBox4.Items.RemoveAt(3)

            from_Fact = frm_Factor.combo3
            Factor(2) = Get_Factor(btncurr2.Text)
            TextBox3.Focus()
            TextBox3_TextChanged(sender, e)
            TextBox4.Focus()
            TextBox4_TextChanged(sender, e)
            TextBox7.Focus()
            TextBox7_TextChanged(sender, e)
            ComboBox4.SelectedItem = ComboBox4.Items.Item(2)
        End If
        lstcurrency.Visible = False
    End Sub

    Private Sub Clear_Click()
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        TextBox12.Text = ""
        TextBox11.Text = ""
        TextBox10.Text = ""
    End Sub
    ''' <summary>
    ''' Shows, for the currency selected in ComboBox4, the other two factors divided by its own:
    ''' with Factor 1 (USD), 0.9 (EUR) and 150 (JPY), selecting EUR gives 1/0.9 = 1.111... and
    ''' 150/0.9 = 166.66...
    ''' </summary>
    Public Sub symbolvalue()
        Try
            ' When combo_Fact matches none of the three cases, the rate boxes keep their text;
            ' errors converting the quotients are swallowed.
            Select Case combo_Fact
                Case frm_Factor.combo1
                    txtcurr1.Text = Factor(1) / Factor(0)
                    txtcurr2.Text = Factor(2) / Factor(0)
                Case frm_Factor.combo2
                    txtcurr1.Text = Factor(0) / Factor(1)
                    txtcurr2.Text = Factor(2) / Factor(1)
                Case frm_Factor.combo3
                    txtcurr1.Text = Factor(0) / Factor(2)
                    txtcurr2.Text = Factor(1) / Factor(2)
            End Select
        Catch : End Try
    End Sub
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' Items are compared by value, so when two slots hold the same code the first matching
        ' slot wins.
        If ComboBox4.SelectedItem = ComboBox4.Items.Item(0) Then
            combo_Fact = frm_Factor.combo1
            ' The labels take the other two codes in slot order, matching the order symbolvalue
            ' uses for txtcurr1 and txtcurr2.
            Label2.Text = ComboBox4.Items.Item(1)
            Label3.Text = ComboBox4.Items.Item(2)
            symbolvalue()
            Exit Sub
        ElseIf ComboBox4.SelectedItem = ComboBox4.Items.Item(1) Then
            combo_Fact = frm_Factor.combo2
            Label2.Text = ComboBox4.Items.Item(0)
            Label3.Text = ComboBox4.Items.Item(2)
            symbolvalue()
            Exit Sub
        ElseIf ComboBox4.SelectedItem = ComboBox4.Items.Item(2) Then
            combo_Fact = frm_Factor.combo3
            Label2.Text = ComboBox4.Items.Item(0)
            Label3.Text = ComboBox4.Items.Item(1)
            symbolvalue()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Reads the rate column of the named currency's row over con and passes it through MyParser to
    ''' get a Double; a missing row raises to the caller, since this function has no handler of its
    ''' own.
    ''' </summary>
    Public Function Get_Factor(ByVal str As String) As Double
        rec1 = New Recordset
        rec1.Open("select * from tbUnitsnshort where UName ='" & Replace(str, "'", "''") & "'", con)
        Get_Factor = MyParser.ParseExpression(rec1.Fields(2).Value, 1)
        rec1.Close()
    End Function
    ''' <summary>
    ''' When a box of the first row is empty, its two neighbours are emptied too; the boxes are
    ''' tested left to right and only the first empty one counts.
    ''' </summary>
    Public Sub textclear()
        If TextBox1.Text = "" Then
            TextBox2.Text = ""
            TextBox3.Text = ""
        ElseIf TextBox2.Text = "" Then
            TextBox1.Text = ""
            TextBox3.Text = ""
        ElseIf TextBox3.Text = "" Then
            TextBox1.Text = ""
            TextBox2.Text = ""
        End If
    End Sub
    Public Sub textclear2()
        If TextBox6.Text = "" Then
            TextBox5.Text = ""
            TextBox4.Text = ""
        ElseIf TextBox5.Text = "" Then
            TextBox6.Text = ""
            TextBox4.Text = ""
        ElseIf TextBox4.Text = "" Then
            TextBox6.Text = ""
            TextBox5.Text = ""
        End If
    End Sub
    Public Sub textclear3()
        If TextBox9.Text = "" Then
            TextBox8.Text = ""
            TextBox7.Text = ""
        ElseIf TextBox8.Text = "" Then
            TextBox9.Text = ""
            TextBox7.Text = ""
        ElseIf TextBox7.Text = "" Then
            TextBox9.Text = ""
            TextBox8.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Every TextChanged handler follows this pattern: only when its own column is the focused one
    ''' does it convert, so the values it writes into the other two boxes raise their handlers
    ''' without starting new conversions.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Find_Focus()
        ' The column total is updated on every change, including changes made by another handler.
        textsum1()
        If got_Focus_Col1 Then
            If IsNumeric(TextBox1.Text) = True Then
                from_Fact = frm_Factor.combo1
                inputtext = CDbl(TextBox1.Text)
                Calculate_Conversions()
                ' With Factor 1, 0.9 and 150, typing 10 here gives 10 × 0.9 = 9 in TextBox2 and 10
                ' × 150 = 1500 in TextBox3.
                TextBox2.Text = Math.Round(Converted1 * CDbl(TextBox1.Text), 3)
                TextBox3.Text = Math.Round(Converted2 * CDbl(TextBox1.Text), 3)
            End If
            ' Runs after the conversion, so clearing this box also clears the rest of its row.
            textclear()
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Find_Focus()
        textsum2()
        If got_Focus_Col2 Then
            If IsNumeric(TextBox2.Text) = True Then
                from_Fact = frm_Factor.combo2

                inputtext = CDbl(TextBox2.Text)
                Calculate_Conversions()
                ' From column 2, Converted1 is Factor(0)/Factor(1): 9 with Factor(1) 0.9 gives 10
                ' in TextBox1.
                TextBox1.Text = Math.Round(Converted1 * CDbl(TextBox2.Text), 3)
                TextBox3.Text = Math.Round(Converted2 * CDbl(TextBox2.Text), 3)
            End If
            textclear()
        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Find_Focus()
        textsum3()
        If got_Focus_Col3 Then
            If IsNumeric(TextBox3.Text) = True Then
                from_Fact = frm_Factor.combo3
                inputtext = CDbl(TextBox3.Text)
                Calculate_Conversions()
                TextBox1.Text = Math.Round(Converted1 * CDbl(TextBox3.Text), 3)
                TextBox2.Text = Math.Round(Converted2 * CDbl(TextBox3.Text), 3)
            End If
            textclear()
        End If
    End Sub

    ''' <summary>
    ''' The second row works like the first, with TextBox6, 5 and 4 as columns 1, 2 and 3,
    ''' Find_Focus2 to mark the column and textclear2 to clear the row.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        Find_Focus2()
        textsum1()
        If got_Focus_Col1 Then
            If IsNumeric(TextBox6.Text) = True Then
                from_Fact = frm_Factor.combo1
                inputtext = CDbl(TextBox6.Text)
                Calculate_Conversions()
                TextBox5.Text = Math.Round(Converted1 * CDbl(TextBox6.Text), 3)
                TextBox4.Text = Math.Round(Converted2 * CDbl(TextBox6.Text), 3)
            End If
            textclear2()
        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        Find_Focus2()
        textsum2()
        If got_Focus_Col2 Then
            If IsNumeric(TextBox5.Text) = True Then
                from_Fact = frm_Factor.combo2

                inputtext = CDbl(TextBox5.Text)
                Calculate_Conversions()
                TextBox6.Text = Math.Round(Converted1 * CDbl(TextBox5.Text), 3)
                TextBox4.Text = Math.Round(Converted2 * CDbl(TextBox5.Text), 3)
            End If
            textclear2()
        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Find_Focus2()
        textsum3()
        If got_Focus_Col3 Then
            If IsNumeric(TextBox4.Text) = True Then
                from_Fact = frm_Factor.combo3
                inputtext = CDbl(TextBox4.Text)
                Calculate_Conversions()
                TextBox6.Text = Math.Round(Converted1 * CDbl(TextBox4.Text), 3)
                TextBox5.Text = Math.Round(Converted2 * CDbl(TextBox4.Text), 3)
            End If
            textclear2()
        End If
    End Sub

    ''' <summary>
    ''' The third row uses TextBox9, 8 and 7 as columns 1, 2 and 3, with Find_Focus3 and textclear3.
    ''' </summary>
    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        Find_Focus3()
        textsum1()
        If got_Focus_Col1 Then
            If IsNumeric(TextBox9.Text) = True Then
                from_Fact = frm_Factor.combo1

                inputtext = CDbl(TextBox9.Text)
                Calculate_Conversions()
                TextBox8.Text = Math.Round(Converted1 * CDbl(TextBox9.Text), 3)
                TextBox7.Text = Math.Round(Converted2 * CDbl(TextBox9.Text), 3)
            End If
            textclear3()
        End If
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        Find_Focus3()
        textsum2()
        If got_Focus_Col2 Then
            If IsNumeric(TextBox8.Text) = True Then
                from_Fact = frm_Factor.combo2
                inputtext = CDbl(TextBox8.Text)
                Calculate_Conversions()
                TextBox9.Text = Math.Round(Converted1 * CDbl(TextBox8.Text), 3)
                TextBox7.Text = Math.Round(Converted2 * CDbl(TextBox8.Text), 3)
            End If
            textclear3()
        End If
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        Find_Focus3()
        textsum3()
        If got_Focus_Col3 Then
            If IsNumeric(TextBox7.Text) = True Then
                from_Fact = frm_Factor.combo3
                inputtext = CDbl(TextBox7.Text)
                Calculate_Conversions()
                TextBox9.Text = Math.Round(Converted1 * CDbl(TextBox7.Text), 3)
                TextBox8.Text = Math.Round(Converted2 * CDbl(TextBox7.Text), 3)
            End If
            textclear3()
        End If
    End Sub
    ''' <summary>
    ''' Converted1 always targets the lower-numbered of the other two slots and Converted2 the
    ''' higher one, matching which boxes each handler fills; if from_Fact matches no case, the
    ''' previous values stay.
    ''' </summary>
    Public Sub Calculate_Conversions()

        Select Case from_Fact
            Case frm_Factor.combo1
                Converted1 = Factor(1) / Factor(0)
                Converted2 = Factor(2) / Factor(0)
            Case frm_Factor.combo2
                Converted1 = Factor(0) / Factor(1)
                Converted2 = Factor(2) / Factor(1)
            Case frm_Factor.combo3
                Converted1 = Factor(0) / Factor(2)
                Converted2 = Factor(1) / Factor(2)
        End Select

    End Sub
    ''' <summary>
    ''' When none of the three boxes has focus, the flags keep their previous values.
    ''' </summary>
    Public Sub Find_Focus()
        If TextBox1.Focused = True Then
            got_Focus_Col1 = True
            got_Focus_Col2 = False
            got_Focus_Col3 = False
        ElseIf TextBox2.Focused = True Then
            got_Focus_Col1 = False
            got_Focus_Col2 = True
            got_Focus_Col3 = False
        ElseIf TextBox3.Focused = True Then
            got_Focus_Col1 = False
            got_Focus_Col2 = False
            got_Focus_Col3 = True
        End If

    End Sub
    Public Sub Find_Focus2()
        If TextBox6.Focused = True Then
            got_Focus_Col1 = True
            got_Focus_Col2 = False
            got_Focus_Col3 = False
        ElseIf TextBox5.Focused = True Then
            got_Focus_Col1 = False
            got_Focus_Col2 = True
            got_Focus_Col3 = False
        ElseIf TextBox4.Focused = True Then
            got_Focus_Col1 = False
            got_Focus_Col2 = False
            got_Focus_Col3 = True
        End If
    End Sub
    Public Sub Find_Focus3()
        If TextBox9.Focused = True Then
            got_Focus_Col1 = True
            got_Focus_Col2 = False
            got_Focus_Col3 = False
        ElseIf TextBox8.Focused = True Then
            got_Focus_Col1 = False
            got_Focus_Col2 = True
            got_Focus_Col3 = False
        ElseIf TextBox7.Focused = True Then
            got_Focus_Col1 = False
            got_Focus_Col2 = False
            got_Focus_Col3 = True
        End If
    End Sub
    ''' <summary>
    ''' Column sums: TextBox12 totals column 1 (boxes 1, 6, 9), TextBox11 column 2 (2, 5, 8) and
    ''' TextBox10 column 3 (3, 4, 7), each rounded to three decimals.
    ''' </summary>
    Public Sub textsum1()
        Dim i As Double
        i = MyParser.ParseExpression(TextBox1.Text + "+" + TextBox6.Text + "+" + TextBox9.Text, 1)
        TextBox12.Text = Math.Round(i, 3)
    End Sub

    Public Sub textsum2()
        Dim i As Double
        i = MyParser.ParseExpression(TextBox2.Text + "+" + TextBox5.Text + "+" + TextBox8.Text, 1)
        TextBox11.Text = Math.Round(i, 3)
    End Sub
    Public Sub textsum3()
        Dim i As Double
        i = MyParser.ParseExpression(TextBox3.Text + "+" + TextBox4.Text + "+" + TextBox7.Text, 1)
        TextBox10.Text = Math.Round(i, 3)
    End Sub
    Private Sub Webmoney_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            If Not bool_Initialize Then
                Exit Sub
            End If
            ' Only the Device_Type 1 sizes trigger a new layout here; a square screen leaves the
            ' buttons where they are.
            If Me.Height = 294 And Me.Width = 240 Or Me.Height = 214 And Me.Width = 320 Then
                If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then
                    bool_Ptrt = False
                    Set_Location_Solver_NumericPad()
                Else
                    If (Screen.PrimaryScreen.Bounds.Width) < (Screen.PrimaryScreen.Bounds.Height) Then
                        bool_Ptrt = True
                        Set_Location_Solver_NumericPad()
                    End If
                End If
            End If
        Catch : End Try
    End Sub
    Public Sub Create_Menu()
        ' The panel and its 13 buttons are created hidden and get no images yet; Load_buttons
        ' gives them images and bounds on the first menu press.
        Panel_Menu = New Panel()
        Panel_Menu.Bounds = New Rectangle(1, 2, 230, 200)
        Me.Controls.Add(Panel_Menu)
        Panel_Menu.BringToFront()
        Dim i As Integer
        ReDim Menubtn(12)
        For i = 0 To 12
            'Can be load from the design time itself
            Menubtn(i) = New PictureButton()
            Panel_Menu.Controls.Add(Menubtn(i))
            AddHandler Menubtn(i).Click, AddressOf Menu_Click
        Next
        Panel_Menu.Visible = False
    End Sub
    Public Sub Load_buttons()
        Dim int_x, int_y, i As Integer
        Dim sz_txt As String
        Dim img, img_press As Bitmap
        If Curr_Skin = 0 Then
            img = New Bitmap(AppPath() & "/Menu.gif")
            img_press = New Bitmap(AppPath() & "/Menu_Pressed.gif")
        ElseIf Curr_Skin = 1 Then
            img = New Bitmap(AppPath() & "/Menu1.gif")
            img_press = New Bitmap(AppPath() & "/Menu_Pressed1.gif")
        End If

        ' Each image is cut from the same coordinates as the button's place on the panel, so the
        ' menu bitmap is laid out like the panel itself.
        int_height = 50
        int_width = 77

        int_x = 0
        int_y = 0
        sz_txt = "Menu_"

        For i = 0 To 8

            ' With a 77 px step, x runs 0, 77, 154 and then 231, which passes 230, so buttons 0 to
            ' 8 form three rows at y 0, 50 and 100.
            If int_x > 230 Then
                int_x = 0
                int_y = int_y + 50
            End If
            Menubtn(i).Visible = True
            Menubtn(i).Text = sz_txt & i

            Menubtn(i).Bounds = New Rectangle(int_x, int_y, int_width, int_height)
            Menubtn(i).ForeColor = Color.Black
            Menubtn(i).BackgroundImage = Copy(img, int_x, int_y)
            Menubtn(i).PressedImage = Copy(img_press, int_x, int_y)
            int_x = int_x + 77

        Next

        int_height = 50
        ' Buttons 9 to 12 are narrower and share one row at y 150, at x 0, 58, 116 and 174.
        int_width = 58

        int_x = 0
        int_y = 150

        For i = 9 To 12

            Menubtn(i).Visible = True
            Menubtn(i).Text = sz_txt & i

            Menubtn(i).Bounds = New Rectangle(int_x, int_y, int_width, int_height)
            Menubtn(i).ForeColor = Color.Black
            Menubtn(i).BackgroundImage = Copy(img, int_x, int_y)
            Menubtn(i).PressedImage = Copy(img_press, int_x, int_y)
            int_x = int_x + 58
        Next
        ' The source bitmaps can be released because Copy has already drawn each section into its
        ' own bitmap; with a skin other than 0 or 1, img stays Nothing and Copy returns no images.
        If img IsNot Nothing Then img.Dispose()
        If img_press IsNot Nothing Then img_press.Dispose()
        bool_Menu = True
        Panel_Menu.Visible = False
    End Sub
    Private Sub Menu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As PictureButton
        btn = CType(sender, PictureButton)
        Select Case btn.Text
            Case "Menu_0"
                ' Each of these items sets the shared Category and bool_EqSolve and then closes
                ' the form; Menu_6 only sets Category and hides the menu, so the form stays open.
                Category = 1
                bool_EqSolve = True
                Me.Close()
            Case "Menu_1"
                Category = 2
                bool_EqSolve = True
                Me.Close()
            Case "Menu_2"
                Category = 3
                bool_EqSolve = True
                Me.Close()
            Case "Menu_3"
                Category = 5
                bool_EqSolve = True
                Me.Close()
            Case "Menu_4"
                Category = 4
                bool_EqSolve = True
                Me.Close()
            Case "Menu_5"
                Category = 6
                bool_EqSolve = True
                Me.Close()
            Case "Menu_6"
                Category = 8
                Panel_Menu.Visible = False
            Case "Menu_7"
                Category = 7
                bool_EqSolve = True
                Me.Close()
            Case "Menu_8"
                Category = 9
                ' The equation form is shown and this form closed before bool_EqSolve is cleared.
                mnu_Equation_Click()
                bool_EqSolve = False
            Case "Menu_9"
                mnu_Preferences_Click()
                Panel_Menu.Visible = False
            Case "Menu_10"
                mnu_register_Click()
                Panel_Menu.Visible = False
            Case "Menu_11"
                MsgBox("Please read Usermanual available with the application")
                Panel_Menu.Visible = False
            Case "Menu_12"
                Panel_Menu.Visible = False
            Case Else
                Panel_Menu.Visible = False
        End Select
    End Sub
    Private Sub mnu_Equation_Click()
        Dim frm As New Equation_Solver
        ' The new form is shown before this one closes.
        frm.Show()
        Me.Close()
    End Sub
    Private Sub mnu_Preferences_Click()
        Dim pref As New Preferences
        ' Preferences and the licence form open without closing this form, and the menu is hidden
        ' after each.
        pref.Show()
    End Sub
    Private Sub mnu_register_Click()
        Dim registe As New frmLicense
        registe.Show()
    End Sub
    Private Sub Set_Location_Menu()
        Try
            ' Only Device_Types 1 and 2 move the panel; other values leave it at the bounds
            ' Create_Menu gave it.
            Select Case Device_Type
                Case 1
                    If bool_Ptrt Then
                        Panel_Menu.Top = 43
                        Panel_Menu.Left = 5
                    Else
                        Panel_Menu.Top = 1
                        Panel_Menu.Left = 2
                    End If
                Case 2
                    Panel_Menu.Top = 38
                    Panel_Menu.Left = 6
            End Select

        Catch ex As Exception

        End Try
    End Sub
End Class

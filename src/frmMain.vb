Option Explicit On 
Imports System.IO
Imports System.Security.Cryptography
Imports InTheHand.Data.Adoce
Imports InTheHand.AdoceNet
''' <summary>
''' Main menu: a group list (ListBox1), that group's items (lstMain), and a launch button that opens
''' the calculator, constants table or formula screen for the chosen item.
''' </summary>
Public Class frmMain
    Dim da10 As AdoceDataAdapter
    Dim ds6 As New DataSet("tbl_Category")
    ''' <summary>
    ''' Holds 0 or 5 as text. 5 marks a constants group, and mainvalue, selindex and fun_mainlaunch
    ''' branch on it.
    ''' </summary>
    Dim flap As String
    ''' <summary>
    ''' Stored as text ("0" or "1") and compared with numbers, which converts it back.
    ''' </summary>
    Public flap11 As String = 0
    Dim mvarprop As String
    ''' <summary>
    ''' Holds the trimmed text of lblDisplay, which mainvalue searches for by title.
    ''' lstMain_SelectedIndexChanged sets it to Nothing after each pick. mainvalue reads lblDisplay
    ''' again before every query, so the title used in a lookup always comes from the current
    ''' lblDisplay text.
    ''' </summary>
    Dim as2 As String
    ''' <summary>
    ''' True once ListBox1 has been bound to tbGroup.
    ''' </summary>
    Dim listbl As Boolean
    Private bool_Intialize As Boolean
    Private bool_LandScape As Boolean
    Private bool_Potrait As Boolean
    'set passwd_unit as string  for all units in tbMain
    Dim passwd_unit As String

    'for  test
    Dim descrypttext_U As String
    Dim descrypttext_M As String
    Dim descrypttext_O As String

    ''' <summary>
    ''' Builds the designer controls and calls FitScreen on the form before the two picture buttons
    ''' exist, so FitScreen runs without them. Each button takes image 0 as its normal face and
    ''' image 1 as its pressed face. Both image lists therefore need at least two images, or the
    ''' constructor throws.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        FitScreen(Me)

        ' Created after InitializeComponent because it needs IList1 and IListlogo2 to hold their
        ' images. These bounds match the portrait layout.
        mainlaunch = New PictureButton
        ' Setting Parent adds the button to the form's controls so it is drawn. mainlaunch_Click
        ' handles mainlaunch.Click, so assigning the new instance to this field also connects that
        ' handler. The button has to be created here before any tap can reach fun_mainlaunch.
        mainlaunch.Parent = Me
        mainlaunch.Bounds = New Rectangle(0, 242, 240, 24)
        mainlaunch.ForeColor = Color.Black
        mainlaunch.BackgroundImage = IList1.Images(0)
        mainlaunch.PressedImage = IList1.Images(1)

        ' After load, this logo button is the control in this class that opens the group panel.
        ' Its Click runs EngCalclogo_click, which binds ListBox1 on the first tap and only shows
        ' the panel on later taps.
        EngCalclogo = New PictureButton
        EngCalclogo.Parent = Me
        EngCalclogo.Bounds = New Rectangle(1, 4, 62, 51)
        EngCalclogo.BackgroundImage = IListlogo2.Images.Item(0)
        EngCalclogo.PressedImage = IListlogo2.Images.Item(1)

    End Sub

    ''' <summary>
    ''' Chooses the Device_Type 1 layout from the shape of the primary screen, not from the form
    ''' size: wider than tall gives LandScape, taller than wide gives Potrait. An exception from a
    ''' layout method is swallowed. Controls moved before the failure keep their new bounds, and the
    ''' rest keep their old ones.
    ''' </summary>
    Public Sub Loadcontrols()
        Try
            ' A screen with equal width and height matches neither branch, so the current layout
            ' stays.
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                ' For example, a 320 by 240 screen has a width of 320, greater than its height of
                ' 240, and takes this branch. A 240 by 320 screen takes the Potrait branch.
                LandScape()
            ElseIf System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width < System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                Potrait()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Moves only the controls listed. lblDisplay, Panel4 and TextBox1 keep the bounds an earlier
    ''' layout gave them.
    ''' </summary>
    Public Sub LandScape()
        ' In this layout lstMain runs from y 57 to 143 (57 plus 86), and Panel1 is the 2-pixel
        ' line at 142. The launch button follows at y 150 to 170, so the whole menu fits in the
        ' 188-pixel height of the landscape form size.
        mainlaunch.Bounds = New Rectangle(34, 150, 240, 20)
        EngCalclogo.Bounds = New Rectangle(1, 2, 62, 51)
        Panel2.Location = New Point(0, 56)
        Panel2.Size = New Size(320, 2)
        lstMain.Location = New Point(0, 57)
        lstMain.Size = New Size(320, 86)
        Panel1.Location = New Point(0, 142)
        Panel1.Size = New Size(320, 2)
        Label2.Location = New Point(76, 14)
        Label2.Size = New Size(234, 40)
        ' Panelgp spans y 58 to 173, the same area as lstMain and the launch button. While it is
        ' visible, the group list covers both, and the logo and Label2 above it stay in view.
        Panelgp.Location = New Point(0, 58)
        Panelgp.Size = New Size(320, 115)
        ListBox1.Location = New Point(0, 4)
        ListBox1.Size = New Size(320, 105)
    End Sub
    Public Sub Potrait()
        ' These are the same bounds the constructor gave both picture buttons, so this layout
        ' matches the start-up state. Unlike LandScape, it also places lblDisplay, Panel4 and
        ' TextBox1.
        mainlaunch.Bounds = New Rectangle(0, 242, 240, 24)
        EngCalclogo.Bounds = New Rectangle(1, 4, 62, 51)
        Panel2.Location = New Point(-15, 99)
        Panel2.Size = New Size(272, 2)
        ' The vertical stack in this layout is: Panel4 line at 57, lblDisplay from 58 to 100,
        ' Panel2 line at 99, lstMain from 106 to 234, Panel1 line at 238, and the launch button
        ' from 242 to 266. The button ends just inside the 268-pixel form height.
        lstMain.Location = New Point(0, 106)
        lstMain.Size = New Size(240, 128)
        lblDisplay.Location = New Point(0, 58)
        lblDisplay.Size = New Size(240, 42)
        Panel1.Location = New Point(-11, 238)
        Panel1.Size = New Size(262, 2)
        Panel4.Location = New Point(-2, 57)
        Panel4.Size = New Size(264, 2)
        Label2.Location = New Point(64, 16)
        Label2.Size = New Size(174, 38)
        ' Panelgp runs from y 58 to 266, covering lblDisplay, lstMain and the launch button while
        ' a group is being picked. The logo at y 4 to 55 stays above it, so it can still be
        ' tapped.
        Panelgp.Location = New Point(0, 58)
        Panelgp.Size = New Size(240, 208)
        ListBox1.Location = New Point(0, 6)
        ListBox1.Size = New Size(240, 198)
        ' On a 240-wide portrait form, x 244 puts TextBox1 past the right edge. It still serves as
        ' the focus target for lblDisplay_GotFocus.
        TextBox1.Location = New Point(244, 42)
        TextBox1.Size = New Size(50, 14)
    End Sub
    ''' <summary>
    ''' Layout for Device_Type 2 sizes, near 240 by 240.
    ''' </summary>
    Public Sub Loadcontrols_Square()
        ' Bounds for the square layout: Panel4 line at 54, lblDisplay from 55 to 90, Panel2 line
        ' at 89, lstMain from 92 to 164, Panel1 line at 163, and the launch button from 166 to
        ' 186, which fits a 188-pixel height. Widths are 232 here instead of 240.
        mainlaunch.Bounds = New Rectangle(0, 166, 232, 20)
        EngCalclogo.Bounds = New Rectangle(1, 2, 62, 51)
        Panel2.Location = New Point(0, 89)
        Panel2.Size = New Size(232, 2)
        lstMain.Location = New Point(0, 92)
        lstMain.Size = New Size(232, 72)
        lblDisplay.Location = New Point(0, 55)
        lblDisplay.Size = New Size(232, 35)
        Panel1.Location = New Point(0, 163)
        Panel1.Size = New Size(224, 2)
        Panel4.Location = New Point(0, 54)
        Panel4.Size = New Size(232, 2)
        Label2.Location = New Point(66, 16)
        Label2.Size = New Size(166, 34)
        ' Panelgp spans y 56 to 188 here. As in the other layouts, it covers lblDisplay, lstMain
        ' and the launch button but not the logo.
        Panelgp.Location = New Point(0, 56)
        Panelgp.Size = New Size(232, 132)
        ListBox1.Location = New Point(0, 3)
        ListBox1.Size = New Size(232, 128)
        ' In this layout TextBox1 sits at the top right, from x 164 to 214 and y 0 to 14, above
        ' Label2 rather than outside the form.
        TextBox1.Location = New Point(164, 0)
        TextBox1.Size = New Size(50, 14)
    End Sub

    ''' <summary>
    ''' Reacts to size changes after load. Only 240 by 268 and 320 by 188 trigger a new layout,
    ''' chosen again from the screen's shape. A form resized to 320 by 214, which frmMain_Load
    ''' treats as Device_Type 1, keeps its current layout. Every exception here is swallowed.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            ' Ignored until frmMain_Load has finished and set bool_Intialize, so the resizes
            ' during loading do not redo the layout.
            If bool_Intialize = False Then
                Exit Sub
            End If
            ' Only the two full-screen sizes lay out again; Device_Type 2 sizes keep the square
            ' layout.
            If (Me.Height = 268 And Me.Width = 240) Or (Me.Height = 188 And Me.Width = 320) Then
                If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                    ' Only the opposite flag is cleared here. Neither flag is set to True in this
                    ' class, so every qualifying resize reapplies the layout.
                    If bool_LandScape = False Then
                        LandScape()
                    End If
                    bool_Potrait = False
                ElseIf System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width < System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                    If bool_Potrait = False Then
                        Potrait()
                    End If
                    bool_LandScape = False
                End If
            Else
                ' Device_Type is given 1 or 2 in this class. In the Device_Type 3 case the
                ' controls are not moved; only the flag for the other orientation is cleared.
                If Device_Type = 3 Then
                    If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                        If bool_LandScape = False Then
                        End If
                        bool_Potrait = False
                    ElseIf System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width < System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                        If bool_Potrait = False Then
                        End If
                        bool_LandScape = False
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles the Load event of the frmMain control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Public Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first Try classifies the form size and applies a layout. An exception here is
        ' ignored and the second Try still runs, so the saved group is restored even if the layout
        ' failed.
        Try
            ' Form sizes 240x268, 320x188 and 320x214 count as Device_Type 1 and get the portrait
            ' or landscape layout. The square-ish sizes get Device_Type 2, a maximized window and
            ' the square layout. Any other size keeps the designer positions.
            If ((Me.Height = 268 And Me.Width = 240) Or (Me.Height = 188 And Me.Width = 320)) Or (Me.Height = 214 And Me.Width = 320) Then
                ' Device_Type 1 keeps a normal window. Loadcontrols then picks portrait or
                ' landscape from the screen, whichever of the three sizes matched.
                Me.WindowState = FormWindowState.Normal
                Device_Type = 1
                Loadcontrols()
            ElseIf (Me.Height = 240 And Me.Width = 240) Or (Me.Height = 240 And Me.Width = 188) Or (Me.Height = 188 And Me.Width = 240) Or (Me.Height = 214 And Me.Width = 240) Or (Me.Height = 240 And Me.Width = 214) Then
                ' The square sizes maximize the window and use Loadcontrols_Square. None of these
                ' sizes is one of frmMain_Resize's two pairs, so a later resize at these sizes
                ' does not replace the square layout.
                Me.WindowState = FormWindowState.Maximized
                Device_Type = 2
                Loadcontrols_Square()
            End If
        Catch
        End Try

        Try
            ' Both texts are cleared before the registry is read. If Connect or a registry read
            ' fails, Label2 stays empty instead of keeping its designer text.
            lblDisplay.Text = ""
            Label2.Text = ""
            ' Called before any query in this method. If it throws, the Catch below skips the
            ' group restore and the evaluation message, but bool_Intialize is still set
            ' afterwards.
            Initialize_App.Connect()

            ' Reads the group ID and name that frmMain_Closing saves under the same key and value
            ' names.
            GetValueGID("CYVELORTech", "CGEPGID", GIDSAVEREGISTRY)
            GetValueGID("CYVELORTech", "CGEPGNAME", GNAMESAVE_REGISTRY)

            ' No saved ID and no saved name means no group was stored yet. Label2 then prompts for
            ' a group and the group panel opens over the item list.
            If GNAMESAVE_REGISTRY = "" And GIDSAVEREGISTRY = "" Then

                Label2.Text = "<-- Tap here to Select a Group"
                Panelgp.Visible = True

            ElseIf GNAMESAVE_REGISTRY = "Automotive" And GIDSAVEREGISTRY = "System.Data.DataRowView" Then

                Label2.Text = "<-- Tap here to Select a Group"
                Panelgp.Visible = True

            Else

                ' The saved name is shown as stored. tbGroup is not read on this path, so Label2
                ' shows whatever name was written at the last close.
                Label2.Text = GNAMESAVE_REGISTRY

                Panelgp.Visible = False

                lstMain.Items.Clear()
                ' flap is reset before the ID check because recset_statussave branches on it. It
                ' is a String, so this stores "0" and the line below may store "5".
                flap = 0
                Dim cId As String
                ' cId is compared as text with the five constants-group IDs, so only an exact text
                ' match such as "21" sets flap to 5.
                cId = Return_String(GIDSAVEREGISTRY)

                ' The same five group IDs are tested in ListBox1_SelectedIndexChanged. Both lists
                ' must stay the same, or a restored group lists different items than a picked one.
                If cId = "21" Or cId = "22" Or cId = "23" Or cId = "30" Or cId = "31" Then
                    flap = 5
                End If
                ' Restores lstMain from the saved ID. It reads GIDSAVEREGISTRY rather than
                ' ListBox1, because ListBox1 has no data bound until the logo is tapped.
                recset_statussave()
                If listbl = True Then
                    Panelgp.Visible = False
                End If
            End If
            strunitmode = 1
            If (App_State = 0) Then
                ' For example, a Get_Set_Count of 3 gives 15 - (3 - 1) = 13 uses left. Shown only
                ' while App_State is 0.
                MsgBox("Evaluation version will expire after " & CStr(15 - CInt(CDbl(Initialize_App.Get_Set_Count) - 1)) & " uses ")
            End If
        Catch
        End Try
        ' Set last and outside both Try blocks, so resize handling starts even if loading the
        ' saved group failed.
        bool_Intialize = True
    End Sub


    ''' <summary>
    ''' Fills lstMain for the group restored at load. An ordinary group lists its tbMain titles;
    ''' when flap is 5, tbConstMenu titles are listed and then tbMain titles. Each query keeps only
    ''' rows with DF '0' and sorts by title, so the list is sorted within each table but not across
    ''' the two. Any failure shows its message and keeps whatever was already added.
    ''' </summary>
    Private Sub recset_statussave()
        Try
            Dim cId As String
            cId = Return_String(GIDSAVEREGISTRY)
            ' flap holds text, and comparing it with the number 5 converts it. "5" takes the
            ' constants branch and "0" takes this one.
            If flap <> 5 Then
                Try
                    ' rec3 may not be open yet, so an error on closing is ignored.
                    rec3.Close()
                Catch ex As Exception
                End Try
                rec3 = New Recordset
                ' Single quotes in the ID are doubled so they cannot end the SQL string literal.
                rec3.Open("select * from tbMain where GID='" & Replace(cId, "'", "''") & "' and DF ='0'order by Title asc", con)

                ' Reads forward until EOF. A group with no matching rows adds nothing, and lstMain
                ' stays empty after the Clear in frmMain_Load.
                Do While Not rec3.EOF
                    ' Column 2 of tbMain and column 3 of tbConstMenu hold the title. select *
                    ' makes these positions depend on the tables' column order.
                    lstMain.Items.Add(rec3.Fields.Item(2).Value)
                    rec3.MoveNext()
                Loop
                rec3.Close()

            Else
                ' rec4 reads the constants for the same group first. It stays open while rec3 runs
                ' and is closed last.
                rec4 = New Recordset
                rec4.Open("select * from tbConstMenu  where Gid='" & Replace(cId, "'", "''") & "' and DF ='0'order by title asc", con)
                Do While Not rec4.EOF
                    ' Constant items go into the list before formula items. mainvalue relies on
                    ' flap to try tbConstMenu first.
                    lstMain.Items.Add(rec4.Fields.Item(3).Value)
                    rec4.MoveNext()
                Loop
                ' For example, a group with 3 constant rows and 4 formula rows lists 7 titles: the
                ' constants at indexes 0 to 2, then the formulas at 3 to 6.
                rec3 = New Recordset
                rec3.Open("select * from tbMain where GID='" & Replace(cId, "'", "''") & "' and DF ='0'order by Title asc ", con)
                Do While Not rec3.EOF
                    lstMain.Items.Add(rec3.Fields.Item(2).Value)
                    rec3.MoveNext()
                Loop
                rec3.Close()
                rec4.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub EngCalclogo_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EngCalclogo.Click
        ''TO beginWith
        If listbl = False Then
            Panelgp.Visible = True
            ' Only groups with GrpDF '0' are offered, read through con1 rather than con. listbl
            ' makes the list load once per form. Later taps only show the panel again and do not
            ' reread tbGroup.
            Dim da As New AdoceDataAdapter("Select * From tbGroup where GrpDF='0'order by GrpName asc", con1)
            Dim ds As New DataSet("tbl_Category")
            ' Fill loads every tbGroup row with GrpDF '0' into a table named tbl_Category, and
            ' DataSource reads that table by the same name below.
            da.Fill(ds, "tbl_Category")
            ' DisplayMember and ValueMember are set before DataSource, so SelectedIndexChanged
            ' stores the first group's name and ID while binding, not the DataRowView's type name.
            ' frmMain_Load still checks for that text.
            ListBox1.DisplayMember = "GrpName"
            ListBox1.ValueMember = "GID".ToString()
            ' Binding raises SelectedIndexChanged for the first row while listbl is still False.
            ' ListBox1_SelectedIndexChanged therefore fills lstMain for that first group but
            ' leaves Panelgp open for the user's pick. listbl is set only after this line, so
            ' later picks do hide the panel.
            ListBox1.DataSource = ds.Tables("tbl_Category")
            listbl = True
        Else
            ' Later taps only reopen the panel. The selected group, lstMain and the values to save
            ' stay the same until a different group is picked.
            Panelgp.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' Runs on every change of the selected group, including the change raised when ListBox1 is
    ''' first bound. Label2 and GNAMESAVE_REGISTRY take the displayed name, and GIDSAVEREGISTRY
    ''' takes the ID. frmMain_Closing writes both values out.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        Label2.Text = ListBox1.Text

        GNAMESAVE_REGISTRY = ListBox1.Text

        Try
            ' Closes rec2 in case mainvalue or recset left it open. An error from closing an
            ' unopened or missing recordset is ignored.
            rec2.Close()
        Catch ex As Exception
        End Try
        Try
            ' The previous group's titles are removed before the new ones are read, so a failure
            ' below leaves lstMain empty or partly filled.
            lstMain.Items.Clear()
            flap = 0
            Dim cId As String

            ' If no value is selected, this throws and the handler's Try ends it. The item list
            ' stays empty.
            cId = ListBox1.SelectedValue.ToString

            ' GNAMESAVE_REGISTRY was already set above, outside this Try. If reading SelectedValue
            ' throws, the name changes but GIDSAVEREGISTRY keeps the previous ID, and both are
            ' saved at close in that state.
            GIDSAVEREGISTRY = cId

            ' Groups 21, 22, 23, 30 and 31 list their tbConstMenu items before their tbMain items.
            If cId = "21" Or cId = "22" Or cId = "23" Or cId = "30" Or cId = "31" Then
                flap = 5
            End If
            ' recset reads the ID from ListBox1 again and lists the group's items according to the
            ' flap value set just above.
            recset()
            If listbl = True Then
                Panelgp.Visible = False
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Fills lstMain for the group selected in ListBox1. It runs the same queries in the same order
    ''' as recset_statussave, but takes the ID from the list and uses rec1 and rec2. A missing
    ''' selection or a failed query shows the exception's message.
    ''' </summary>
    Private Sub recset()
        Try
            Dim cId As String = ListBox1.SelectedValue.ToString

            If flap <> 5 Then
                ' Ordinary groups list only tbMain titles from column 2, filtered to DF '0' and
                ' sorted by title.
                rec1 = New Recordset
                ' Only rows with DF '0' are listed, as in recset_statussave, used on load.
                rec1.Open("select * from tbMain where GID='" & Replace(cId, "'", "''") & "' and DF ='0'order by title asc", con)
                Do While Not rec1.EOF
                    lstMain.Items.Add(rec1.Fields.Item(2).Value)
                    rec1.MoveNext()
                Loop
                rec1.Close()
            Else

                ' Constants groups list tbConstMenu titles from column 3 first, then tbMain
                ' titles. rec2 stays open until both lists are read, and both recordsets are
                ' closed at the end.
                rec2 = New Recordset
                rec2.Open("select * from tbConstMenu where Gid='" & Replace(cId, "'", "''") & "' and DF ='0'order by title asc", con)
                Do While Not rec2.EOF
                    lstMain.Items.Add(rec2.Fields.Item(3).Value)
                    rec2.MoveNext()
                Loop
                rec1 = New Recordset
                rec1.Open("select * from tbMain where GID='" & Replace(cId, "'", "''") & "' and DF ='0'order by title asc ", con)
                Do While Not rec1.EOF
                    lstMain.Items.Add(rec1.Fields.Item(2).Value)
                    rec1.MoveNext()
                Loop

                rec1.Close()
                rec2.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns an Integer, so True is stored as -1 and False as 0.
    ''' </summary>
    Function FileExists(ByVal sFileName As String) As Integer
        ' On Error Resume Next applies to the whole function, so a runtime error moves on to the
        ' next statement instead of reaching the caller.
        On Error Resume Next
        ' Dir$ returns the name of a matching file or an empty string. A non-empty result counts
        ' as present and gives -1; no match gives 0.
        If (Dir$(sFileName) <> "") Then
            FileExists = True
            If Len(sFileName) = 0 Then
                'File = false - unexpected error!
                FileExists = False
            End If
            FileExists = True
        Else
            FileExists = False
        End If
    End Function
    Private Sub lstMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMain.SelectedIndexChanged
        Try
            ' If nothing is selected, selindex throws because SelectedItem is Nothing. The empty
            ' Catch then skips the two lines below, so value and as2 keep their earlier contents
            ' in that case.
            selindex()
            ' value and as2 are cleared on every selection, so a launch always recomputes them
            ' through mainvalue.
            value = Nothing
            as2 = Nothing
        Catch
        End Try
    End Sub
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Has no Handles clause, so it runs only when called. MenuItem6_Click_1 is the handler wired
    ''' to MenuItem6.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        flap11 = 1
        Dim window As New frmAbout
        window.Show()
    End Sub

    ''' <summary>
    ''' Opens frmNew, then clears its unit and value boxes, empties cbUnit and sets the property
    ''' prompt. These steps run after Show, so they replace whatever the form set while loading.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        flap11 = 1
        Dim window As New frmNew
        window.Show()
        window.txtUnitValue.Text = ""
        window.txtValue.Text = ""
        window.cbProperty.Text = "Select a Property"
        window.cbUnit.Items.Clear()
    End Sub
    ''' <summary>
    ''' Turns the selected title into an item ID in the shared value, which fun_mainlaunch branches
    ''' on. Constants groups search tbConstMenu and then tbMain by title. Other groups map four
    ''' titles to fixed numbers and search tbMain for the rest. Column 0 of either table is taken as
    ''' the ID. Apart from the first Close, nothing here is caught, so a failed lookup reaches
    ''' fun_mainlaunch's Catch.
    ''' </summary>
    Private Sub mainvalue()
        flap11 = 1
        Try
            rec2.Close()
        Catch ex As Exception
        End Try
        ' The record is found from the text copied into lblDisplay, not from the list index.
        as2 = Trim(lblDisplay.Text)
        ' With no item selected, value is cleared and fun_mainlaunch says so.
        If lstMain.SelectedItem Is Nothing Then
            value = Nothing
            Exit Sub
        End If

        ' For constants groups the title is looked up in tbConstMenu first, then in tbMain. The
        ' lookup is by title, so if two rows share a title the first row returned decides the ID.
        If flap = 5 Then
            rec2 = New Recordset
            rec2.Open("select * from tbConstMenu where title ='" & Replace(Trim(as2), "'", "''") & "'", con)
            ' A row was found only if the recordset is at neither BOF nor EOF. The first row
            ' returned supplies the ID.
            If rec2.BOF = False And rec2.EOF = False Then
                value = rec2.Fields.Item(0).Value
                rec2.Close()
            Else
                ' When the title is not in tbConstMenu, rec2 is closed (ignoring errors) and
                ' reopened on tbMain. If the title is in neither table, the Fields read below
                ' throws and fun_mainlaunch shows the error.
                Try
                    rec2.Close()
                Catch ex As Exception
                End Try
                rec2 = New Recordset
                rec2.Open("select * from tbMain where Title ='" & Replace(Trim(as2), "'", "''") & "'", con)
                value = rec2.Fields.Item(0).Value
                rec2.Close()
            End If
        Else
            ' These four titles map to fixed values instead of a tbMain lookup. 865 opens Ohm's
            ' Law below. 1000, 1001 and 105 match no fixed branch, so they go to the ID lookup in
            ' tbMain.
            If lstMain.SelectedItem.ToString() = "Ohm's Law Factors With Power" Then
                value = 865
            ElseIf lstMain.SelectedItem.ToString() = "Tubing Wall Thickness(Barlow's)" Then
                value = 1000
            ElseIf lstMain.SelectedItem.ToString() = "Tubing Wall Thickness(Clavarino's)" Then
                value = 1001
            ElseIf lstMain.SelectedItem.ToString() = "Bond's Correlation - WaterVapor Pressure in Paper" Then
                value = 105
            Else
                ' Any other title is looked up in tbMain by exact title. The first matching row
                ' gives the ID, and a title with no row makes the Fields read throw.
                rec2 = New Recordset
                rec2.Open("select * from tbMain where Title ='" & Replace(Trim(as2), "'", "''") & "'", con)
                value = rec2.Fields.Item(0).Value
                rec2.Close()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Copies the chosen title into lblDisplay, the text that mainvalue, M_US_Units_func and the
    ''' formula loaders read. It throws if no item is selected. For constants groups it also sets
    ''' bytCntrIndex to 2; otherwise bytCntrIndex keeps its earlier value.
    ''' </summary>
    Private Sub selindex()
        flap11 = 1
        lblDisplay.Text = " "
        ' mainvalue and the formula screens use this text; an empty value stops M_US_Units_func
        ' and the formula screens.
        lblDisplay.Text = Trim((lstMain.SelectedItem.ToString()))
        If flap = 5 Then
            bytCntrIndex = 2
        Else

        End If
    End Sub
    ''' <summary>
    ''' The launch button only forwards to fun_mainlaunch. That method is Public, so code outside
    ''' this form can also start a launch.
    ''' </summary>
    Private Sub mainlaunch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mainlaunch.Click
        fun_mainlaunch()
    End Sub
    ''' <summary>
    ''' Funs the mainlaunch.
    ''' </summary>
    Public Sub fun_mainlaunch()
        ' Order matters here. mainvalue must run first, since every branch below reads value and
        ' the unit loaders query tbMain by it. The fixed IDs are tested before flap, so a fixed ID
        ' opens its calculator even inside a constants group.
        Try
            flap11 = 1
            mainvalue()
            ' staticname, gp_nm and CalculatorNm are set from the resolved ID, Label2's group name
            ' and the title before any window is created. This happens even when value turns out
            ' empty.
            staticname = value
            gp_nm = Label2.Text
            CalculatorNm = Trim(lblDisplay.Text)
            ' An empty value means mainvalue resolved nothing, so no screen opens.
            If Len(value) = 0 Then
                MsgBox("No Items Selected", 0, "EngCalc- CYVELOR Tech")
                Exit Sub
            ElseIf value = 434 Then
                ' GlVal gets the same number as value before frm444ELECT is created.
                ' M_US_Units_func then loads unit names for value's tbMain row. It must run before
                ' the labels below, which read arrUnitNamemetnus slots 0 to 3.
                GlVal = 434
                M_US_Units_func()
                Dim window As New frm444ELECT
                ' Show comes before the captions are set, so the form appears first and then has
                ' its title and labels replaced.
                window.Show()
                window.Text = "Voltage Divider - EngCalc"
                window.Label1.Text = "Input only three values"
                window.lblTitle.Text = "Voltage Divider"
                ' Slot n of arrUnitNamemetnus matches position n in the item's unit list. An empty
                ' slot gives an empty pair of brackets.
                window.lblvalues1.Text = "Input Voltage (" & arrUnitNamemetnus(0) & ")"
                window.lblvalues2.Text = "Resistance (" & arrUnitNamemetnus(1) & ")"
                window.lblvalues3.Text = "Resistance (" & arrUnitNamemetnus(2) & ")"
                window.lblvalues4.Text = "Output Voltage (" & arrUnitNamemetnus(3) & ")"
                ' txtlbl1 to txtlbl4 hold the field names without units, and are set after the
                ' window is already shown.
                txtlbl1 = "Input Voltage"
                txtlbl2 = "Resistance"
                txtlbl3 = "Resistance"
                txtlbl4 = "Output Voltage"
            ElseIf value = 435 Then
                GlVal = 435
                M_US_Units_func()
                Dim window As New frm444ELECT
                window.Show()
                window.Text = "Transformer Values - EngCalc"
                window.Label1.Text = "Input only two values"
                window.lblTitle.Text = "Transformer Values(Single Phase)"
                window.lblvalues1.Text = "Voltage (" & arrUnitNamemetnus(0) & ")"
                window.lblvalues2.Text = "Current (" & arrUnitNamemetnus(1) & ")"
                window.lblvalues3.Text = "Power (" & arrUnitNamemetnus(2) & ")"
                ' Two-value screens hide the fourth label and box. txtlbl4 is emptied to match.
                window.lblvalues4.Visible = False
                window.txtValues4.Visible = False
                txtlbl1 = "Voltage"
                txtlbl2 = "Current"
                txtlbl3 = "Power"
                txtlbl4 = ""
            ElseIf value = 436 Then
                ' Same screen as 435 with the three-phase title. Slots 0 to 2 give the units, and
                ' the fourth field is hidden.
                GlVal = 436
                M_US_Units_func()
                Dim window As New frm444ELECT
                window.Show()
                window.Text = "Transformer Values - EngCalc"
                window.Label1.Text = "Input only two values"
                window.lblTitle.Text = "Transformer Values(Three Phase)"
                window.lblvalues1.Text = "Voltage (" & arrUnitNamemetnus(0) & ")"
                window.lblvalues2.Text = "Current (" & arrUnitNamemetnus(1) & ")"
                window.lblvalues3.Text = "Power (" & arrUnitNamemetnus(2) & ")"
                window.lblvalues4.Visible = False
                window.txtValues4.Visible = False
                txtlbl1 = "Voltage"
                txtlbl2 = "Current"
                txtlbl3 = "Power"
                txtlbl4 = ""
            ElseIf value = 437 Then
                ' The diode resistor screen uses all four unit slots, like the voltage divider
                ' screen.
                GlVal = 437
                M_US_Units_func()
                Dim window As New frm444ELECT
                window.Show()
                window.Text = "L.E.D. and Zener diode resistor - EngCalc"
                window.Label1.Text = "Input only three values"
                window.lblTitle.Text = "L.E.D. and Zener diode resistor"
                window.lblvalues1.Text = "Vin value (" & arrUnitNamemetnus(0) & ")"
                window.lblvalues2.Text = "Vdiode value (" & arrUnitNamemetnus(1) & ")"
                window.lblvalues3.Text = "R1 value (" & arrUnitNamemetnus(2) & ")"
                window.lblvalues4.Text = "Idiode value (" & arrUnitNamemetnus(3) & ")"
                txtlbl1 = "Vin value"
                txtlbl2 = "Vdiode value"
                txtlbl3 = "R1 value"
                txtlbl4 = "Idiode value"
            ElseIf value = 454 Then
                GlVal = 454
                M_US_Units_func()
                Dim window As New frm444ELECT
                window.Show()
                window.Text = "High Pass Passive Filter - EngCalc"
                window.Label1.Text = "Input only three values"
                window.lblTitle.Text = "High Pass Passive Filter"
                window.lblvalues1.Text = "Freq value (" & arrUnitNamemetnus(0) & ")"
                ' This label takes no unit, so unit slot 1 is not used here.
                window.lblvalues2.Text = "attenuation(db)"
                window.lblvalues3.Text = "R1 value (" & arrUnitNamemetnus(2) & ")"
                window.lblvalues4.Text = "C1 value (" & arrUnitNamemetnus(3) & ")"
                txtlbl1 = "Freq value"
                txtlbl2 = "attenuation(db)"
                txtlbl3 = "R1 value"
                txtlbl4 = "C1 value"
            ElseIf value = 444 Then
                ' IDs 444 to 457 open CommonFormELECT and set formid_elect instead of GlVal. Only
                ' the three titles are set here, and these branches build no labels from the unit
                ' arrays.
                formid_elect = 444
                M_US_Units_func()
                Dim window As New CommonFormELECT
                window.Show()
                window.Text = "Voltage Drop Calculator"
                window.Label1.Text = "Voltage Drop Calculator"
                window.lblTitle.Text = "Voltage Drop Calculator"
            ElseIf value = 446 Then
                formid_elect = 446
                M_US_Units_func()
                Dim window As New CommonFormELECT
                window.Show()
                window.Text = "Wire Tension Pull Calculator for Straight"
                window.Label1.Text = "Wire Tension Pull Calculator for Straight"
                window.lblTitle.Text = "Wire Tension Pull Calculator for Straight"
            ElseIf value = 447 Then
                formid_elect = 447
                M_US_Units_func()
                Dim window As New CommonFormELECT
                window.Show()
                window.Text = "Wire Tension Pull Calculator for Curved"
                window.Label1.Text = "Wire Tension Pull Calculator for Curved"
                window.lblTitle.Text = "Wire Tension Pull Calculator for Curved"
            ElseIf value = 448 Then
                formid_elect = 448
                M_US_Units_func()
                Dim window As New CommonFormELECT
                window.Show()
                window.Text = "Cable Tension Pull Calculator for Straight Pulls"
                window.Label1.Text = "Cable Tension Pull Calculator for Straight Pulls"
                window.lblTitle.Text = "Cable Tension Pull Calculator for Straight Pulls"
            ElseIf value = 449 Then
                formid_elect = 449
                M_US_Units_func()
                Dim window As New CommonFormELECT
                window.Show()
                window.Text = "Cable Tension Pull Calculator for Sheave and Sidewall Pressure"
                window.Label1.Text = "Cable Tension Pull Calculator for Sheave and Sidewall Pressure"
                window.lblTitle.Text = "Cable Tension Pull Calculator for Sheave and Sidewall Pressure"
            ElseIf value = 450 Then
                formid_elect = 450
                M_US_Units_func()
                Dim window As New CommonFormELECT
                window.Show()
                window.Text = "Roller Spacing Estimator"
                window.Label1.Text = "Roller Spacing Estimator"
                window.lblTitle.Text = "Roller Spacing Estimator"
            ElseIf value = 451 Then
                formid_elect = 451
                M_US_Units_func()
                Dim window As New CommonFormELECT
                window.Show()
                window.Text = "Board Etch Run Impedance"
                window.Label1.Text = "Board Etch Run Impedance"
                window.lblTitle.Text = "Board Etch Run Impedance"
            ElseIf value = 456 Then
                ' 456, 457, 810 and 864 do not call M_US_Units_func. Their labels carry no units,
                ' and the unit arrays keep values from the previous launch.
                formid_elect = 456
                Dim window As New CommonFormELECT
                window.Show()
                window.Text = "RF Signal Frequency Wavelength"
                window.Label1.Text = "RF Signal Frequency Wavelength"
                window.lblTitle.Text = "RF Signal Frequency Wavelength"
            ElseIf value = 457 Then
                formid_elect = 457
                Dim window As New CommonFormELECT
                window.Show()
                window.Text = "Series-Parallel Resistors"
                window.Label1.Text = "Series-Parallel Resistors"
                window.lblTitle.Text = "Series-Parallel Resistors"
            ElseIf value = 865 Then
                ' Ohm's Law reaches this branch through mainvalue's fixed title mapping. It opens
                ' frm444AUTO with the GlVal pattern and uses all four unit slots for its labels.
                GlVal = 865
                M_US_Units_func()
                Dim window As New frm444AUTO
                window.Show()
                window.Text = "Ohm's Law - EngCalc"
                window.Label1.Text = "Input only two values"
                window.lblTitle.Text = "Ohm's Law"
                window.lblvalues1.Text = "Voltage (" & arrUnitNamemetnus(0) & ")"
                window.lblvalues2.Text = "Current (" & arrUnitNamemetnus(1) & ")"
                window.lblvalues3.Text = "Resistance (" & arrUnitNamemetnus(2) & ")"
                window.lblvalues4.Text = "Power (" & arrUnitNamemetnus(3) & ")"
                txtlbl1 = "Voltage"
                txtlbl2 = "Current"
                txtlbl3 = "Resistance"
                txtlbl4 = "Power"
            ElseIf value = 809 Then
                ' Speedometer uses frm444AUTO, asks for three inputs and labels all four fields
                ' with units.
                GlVal = 809
                M_US_Units_func()
                Dim window As New frm444AUTO
                window.Show()
                window.Text = "Speedometer - EngCalc"
                window.Label1.Text = "Input only three values"
                window.lblTitle.Text = "Speedometer"
                window.lblvalues1.Text = "Orig Tire Dia (" & arrUnitNamemetnus(0) & ")"
                window.lblvalues2.Text = "New Tire Dia (" & arrUnitNamemetnus(1) & ")"
                window.lblvalues3.Text = "Speedometer (" & arrUnitNamemetnus(2) & ")"
                window.lblvalues4.Text = "Actual velocity (" & arrUnitNamemetnus(3) & ")"
                txtlbl1 = "Orig Tire Dia"
                txtlbl2 = "New Tire Dia"
                txtlbl3 = "Speedometer"
                txtlbl4 = "Actual velocity"
            ElseIf value = 810 Then
                ' Ring and Pinion sets no unit labels and does not assign txtlbl1 to txtlbl4, so
                ' those keep the values from the previous launch.
                GlVal = 810
                Dim window As New frm444AUTO
                window.Show()
                window.Text = "Ring and Pinion - EngCalc"
                window.Label1.Text = "Input only two values"
                window.lblTitle.Text = "Ring and Pinion"
                window.lblvalues1.Text = "Ring Gear"
                window.lblvalues2.Text = "Pinion Gear"
                window.lblvalues3.Text = "Gear Ratio"
                window.lblvalues4.Visible = False
                window.txtValues4.Visible = False
            ElseIf value = 858 Then
                ' IDs 858 to 864 use CommonfrmAUTO with formid_elect. Unlike the CommonFormELECT
                ' branches, the window's own Text is not set here; only Label1 and lblTitle are.
                formid_elect = 858
                M_US_Units_func()
                Dim window As New CommonfrmAUTO
                window.Show()
                window.Label1.Text = "Highway Crosswind"
                window.lblTitle.Text = "Highway Crosswind"
            ElseIf value = 860 Then
                formid_elect = 860
                M_US_Units_func()
                Dim window As New CommonfrmAUTO
                window.Show()
                window.Label1.Text = "Annual Gas Cost Approximation"
                window.lblTitle.Text = "Annual Gas Cost Approximation"
            ElseIf value = 861 Then
                formid_elect = 861
                M_US_Units_func()
                Dim window As New CommonfrmAUTO
                window.Show()
                window.Label1.Text = "Fuel Injector Size"
                window.lblTitle.Text = "Fuel Injector Size"
            ElseIf value = 862 Then
                formid_elect = 862
                M_US_Units_func()
                Dim window As New CommonfrmAUTO
                window.Show()
                window.Label1.Text = "Model Car Life Size Scale"
                window.lblTitle.Text = "Model Car Life Size Scale"
            ElseIf value = 863 Then
                formid_elect = 863
                M_US_Units_func()
                Dim window As New CommonfrmAUTO
                window.Show()
                window.Label1.Text = "Total Dynamic Head"
                window.lblTitle.Text = "Total Dynamic Head"
            ElseIf value = 864 Then
                formid_elect = 864
                Dim window As New CommonfrmAUTO
                window.Show()
                window.Label1.Text = "Series Parallel Calculations"
                window.lblTitle.Text = "Series Parallel Calculations"
            ElseIf flap = 5 Then    '-----MAIN CONSTANT - SELECTED CHECK------
                ' Only the length of the ID text is tested. Under 6 opens a constants screen, over
                ' 6 goes to formdisd2, and an ID of exactly 6 characters opens nothing.
                If Len(value) < 6 Then  '----Length for constant items is 5
                    rec4 = New Recordset
                    ' If no tbConstMenu row has this ID, the Fields read below throws and the
                    ' outer Catch shows its message.
                    rec4.Open("select * from tbConstMenu where ID='" & Replace(value, "'", "''") & "'", con)
                    ' tbConstMenu column 4 names the table that holds the constants. Column 7 is
                    ' the screen type; only "p" and "v" open anything.
                    proptablename = rec4.Fields.Item(4).Value
                    Dim [type] As String
                    [type] = rec4.Fields.Item(7).Value

                    If [type] = "p" Then
                        Dim window As New FrmConstperiodic
                        tablename = rec4.Fields.Item(4).Value
                        ' rec5 is opened on the whole constants table before the table name is
                        ' tested. The mechanical-property branch moves it to the caption row, and
                        ' the general branch replaces it.
                        rec5 = New Recordset
                        ' The table name from tbConstMenu is put into the SQL as it is, with no
                        ' quoting.
                        rec5.Open("select  * from " & tablename, con)

                        If tablename = "dbConsGalv_Metals" Then
                            ' Galvanic table: selection is 3, and FrmConstperiodic gets its
                            ' chemical and type controls and Label1 hidden before Show, so they do
                            ' not appear.
                            selection = 3
                            Dim window_galv As New FrmConstperiodic
                            window_galv.cbochem.Visible = False
                            window_galv.lblchem.Visible = False
                            window_galv.lbltype.Visible = False
                            window_galv.cbotype.Visible = False
                            window_galv.Label1.Visible = False
                            ' The window title comes from lstMain.Text after Show. Label1 gets the
                            ' same text but stays hidden.
                            window_galv.Show()
                            window_galv.Text = Trim(lstMain.Text)
                            window_galv.Label1.Text = Trim(lstMain.Text)

                        ElseIf tablename = "dbConstAlum_Temper" Then
                            ' Temper table: the same hidden-control setup as the galvanic table,
                            ' with selection set to 4.
                            selection = 4
                            Dim window_alum As New FrmConstperiodic
                            window_alum.cbochem.Visible = False
                            window_alum.lblchem.Visible = False
                            window_alum.lbltype.Visible = False
                            window_alum.cbotype.Visible = False
                            window_alum.Label1.Visible = False
                            window_alum.Show()
                            window_alum.Text = Trim(lstMain.Text)
                            window_alum.Label1.Text = Trim(lstMain.Text)
                        Else
                            ' Only these four table names (SI and US, metal and non-metal) get the
                            ' chemical and type combos filled from column 0.
                            If tablename = "dbConstMech_Prop_Met_SI" Or tablename = "dbConstMech_Prop_Non_met_SI" Or tablename = "dbConstMech_Prop_Met_US" Or tablename = "dbConstMech_Prop_Non_met_US" Then


                                ' Mechanical-property tables: selection is 2, and FrmConstperiodic
                                ' shows both combos. Label1 first takes lblDisplay's text and is
                                ' set again to lstMain's text after Show.
                                selection = 2
                                Dim rowtype As String
                                Dim window_chm As New FrmConstperiodic
                                window_chm.Label1.Text = lblDisplay.Text
                                window_chm.lblchem.Visible = True
                                window_chm.lbltype.Visible = True
                                window_chm.cbochem.Visible = True
                                window_chm.cbotype.Visible = True
                                window_chm.Label1.Visible = True
                                ' The last row of these tables holds the captions. lblchem and
                                ' lbltype take their text from it, not from the data rows.
                                rec5.MoveLast()
                                window_chm.lblchem.Text = rec5.Fields.Item(0).Value
                                window_chm.lbltype.Text = rec5.Fields.Item(1).Value


                                rowtype = rec5.Fields.Item(0).Name
                                Dim chemcountvar As String
                                ' rec6 opens a second cursor on the same table, used to walk the
                                ' data rows backwards into cbochem.
                                rec6 = New Recordset
                                rec6.Open("select * from " & tablename, con)
                                rec6.MoveLast()

                                ' Starts one row before the caption row and walks back to BOF, so
                                ' the caption row never goes into the combo.
                                rec6.MovePrevious()


                                ' Example: data rows A, A, B, A followed by the caption row are
                                ' read backwards as A, B, A, A, and cbochem gets the items A, B,
                                ' A.
                                Do While Not rec6.BOF

                                    ' chemcountvar holds the previous value only. A name is
                                    ' skipped only when it repeats the row just before it, so a
                                    ' name that comes back after another name is added again.
                                    ' chemcountvar starts as Nothing, so the first row is always
                                    ' added.
                                    If Not chemcountvar = rec6.Fields.Item(0).Value.ToString() Then
                                        window_chm.cbochem.Items.Add(rec6.Fields.Item(0).Value)

                                        chemcountvar = rec6.Fields.Item(0).Value.ToString()

                                    End If

                                    rec6.MovePrevious()


                                Loop


                                Dim strchm1 As String
                                ' strchm1 is the same column-4 table name as tablename, read again
                                ' from rec4.
                                strchm1 = CStr(rec4.Fields.Item(4).Value)

                                ' rec5 and rec6 are reopened at the start of the table and left
                                ' open after this method returns.
                                rec5 = New Recordset
                                rec5.Open("select  * from " & strchm1, con)

                                rec6 = New Recordset
                                rec6.Open("select  * from " & strchm1, con)


                                window_chm.Show()
                                window_chm.Text = Trim(lstMain.Text)
                                window_chm.Label1.Text = Trim(lstMain.Text)

                            Else

                                ' selection is read by the opened constants form. Each table
                                ' branch sets it before showing: 3 and 4 for the two named tables,
                                ' 2 for the mechanical-property tables, 0 for the rest.
                                selection = 0

                                Dim chk1, chk2 As String

                                ' General constants screen: FrmMultiValues has 18 label and combo
                                ' pairs. All are hidden first. Then each column present in the
                                ' table, up to 18, shows its pair.
                                Dim window_multi As New FrmMultiValues
                                window_multi.LblTitle1.Text = lblDisplay.Text

                                window_multi.lblValues1.Visible = False
                                window_multi.lblValues2.Visible = False
                                window_multi.lblValues3.Visible = False
                                window_multi.lblValues4.Visible = False
                                window_multi.lblValues5.Visible = False
                                window_multi.lblValues6.Visible = False
                                window_multi.lblValues7.Visible = False
                                window_multi.lblValues8.Visible = False
                                window_multi.lblValues9.Visible = False
                                window_multi.lblValues10.Visible = False
                                window_multi.lblValues11.Visible = False
                                window_multi.lblValues12.Visible = False
                                window_multi.lblValues13.Visible = False
                                window_multi.lblValues14.Visible = False
                                window_multi.lblValues15.Visible = False
                                window_multi.lblValues16.Visible = False
                                window_multi.lblValues17.Visible = False
                                window_multi.lblValues18.Visible = False

                                window_multi.cbval0.Visible = False
                                window_multi.cbval1.Visible = False
                                window_multi.cbval2.Visible = False
                                window_multi.cbval3.Visible = False
                                window_multi.cbval4.Visible = False
                                window_multi.cbval5.Visible = False
                                window_multi.cbval6.Visible = False
                                window_multi.cbval7.Visible = False
                                window_multi.cbval8.Visible = False
                                window_multi.cbval9.Visible = False
                                window_multi.cbval10.Visible = False
                                window_multi.cbval11.Visible = False
                                window_multi.cbval12.Visible = False
                                window_multi.cbval13.Visible = False
                                window_multi.cbval14.Visible = False
                                window_multi.cbval15.Visible = False
                                window_multi.cbval16.Visible = False
                                window_multi.cbval17.Visible = False

                                ' chk1 is the table name from column 4. rec5 fills the combos, and
                                ' rec6 reads the caption row for labels 2 to 18.
                                chk1 = CStr(rec4.Fields.Item(4).Value)

                                rec5 = New Recordset
                                rec5.Open("select  * from " & chk1, con)

                                rec6 = New Recordset
                                rec6.Open("select  * from " & chk1, con)

                                ' chk2 holds the column count as text. Each comparison with a
                                ' number converts it back, so "10" >= 9 holds. Only the first 18
                                ' columns get a label and combo; further columns are not shown.
                                chk2 = CStr(rec5.Fields.Count)

                                If chk2 >= 1 Then
                                    ' If the first field of the first row is empty, the first
                                    ' column stays hidden and no combo gets any rows. Labels 2 to
                                    ' 18 are still shown below.
                                    If Not rec5.Fields.Item(0).Value.ToString() = Nothing Then
                                        window_multi.lblValues1.Visible = True
                                        window_multi.cbval0.Visible = True

                                        ' As with the mechanical tables, the last row supplies the
                                        ' captions. The loop below fills every combo from the
                                        ' second-last row back to the first, so item order is the
                                        ' reverse of table order.
                                        rec5.MoveLast()
                                        window_multi.lblValues1.Text = rec5.Fields.Item(0).Value.ToString()


                                        rec5.MoveLast()
                                        rec5.MovePrevious()

                                        ' Example: a 3-column table with data rows R1 and R2 and a
                                        ' caption row gives chk2 "3". cbval0 to cbval2 each get
                                        ' R2's value and then R1's, and cbval3 onward stay hidden
                                        ' and empty.
                                        Do While Not rec5.BOF
                                            window_multi.cbval0.Items.Add(rec5.Fields.Item(0).Value)
                                            If chk2 >= 2 Then
                                                window_multi.cbval1.Items.Add(rec5.Fields.Item(1).Value)
                                            End If
                                            If chk2 >= 3 Then
                                                window_multi.cbval2.Items.Add(rec5.Fields.Item(2).Value)
                                            End If
                                            If chk2 >= 4 Then
                                                window_multi.cbval3.Items.Add(rec5.Fields.Item(3).Value)
                                            End If
                                            If chk2 >= 5 Then
                                                window_multi.cbval4.Items.Add(rec5.Fields.Item(4).Value)
                                            End If
                                            If chk2 >= 6 Then
                                                window_multi.cbval5.Items.Add(rec5.Fields.Item(5).Value)
                                            End If
                                            If chk2 >= 7 Then
                                                window_multi.cbval6.Items.Add(rec5.Fields.Item(6).Value)
                                            End If
                                            If chk2 >= 8 Then
                                                window_multi.cbval7.Items.Add(rec5.Fields.Item(7).Value)
                                            End If
                                            If chk2 >= 9 Then
                                                window_multi.cbval8.Items.Add(rec5.Fields.Item(8).Value)
                                            End If
                                            If chk2 >= 10 Then
                                                window_multi.cbval9.Items.Add(rec5.Fields.Item(9).Value)
                                            End If
                                            If chk2 >= 11 Then
                                                window_multi.cbval10.Items.Add(rec5.Fields.Item(10).Value)
                                            End If
                                            If chk2 >= 12 Then
                                                window_multi.cbval11.Items.Add(rec5.Fields.Item(11).Value)
                                            End If
                                            If chk2 >= 13 Then
                                                window_multi.cbval12.Items.Add(rec5.Fields.Item(12).Value)
                                            End If
                                            If chk2 >= 14 Then
                                                window_multi.cbval13.Items.Add(rec5.Fields.Item(13).Value)
                                            End If
                                            If chk2 >= 15 Then
                                                window_multi.cbval14.Items.Add(rec5.Fields.Item(14).Value)
                                            End If
                                            If chk2 >= 16 Then
                                                window_multi.cbval15.Items.Add(rec5.Fields.Item(15).Value)
                                            End If
                                            If chk2 >= 17 Then
                                                window_multi.cbval16.Items.Add(rec5.Fields.Item(16).Value)
                                            End If
                                            If chk2 >= 18 Then
                                                window_multi.cbval17.Items.Add(rec5.Fields.Item(17).Value)
                                            End If
                                            rec5.MovePrevious()
                                        Loop


                                    End If
                                End If
                                ' rec5 is at BOF after the loop, so the caption row is read again
                                ' through rec6. Each block moves to the last row before reading
                                ' its column.
                                If chk2 >= 2 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues2.Visible = True
                                    window_multi.cbval1.Visible = True
                                    window_multi.lblValues2.Text = rec6.Fields.Item(1).Value
                                End If
                                If chk2 >= 3 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues3.Visible = True
                                    window_multi.cbval2.Visible = True
                                    window_multi.lblValues3.Text = rec6.Fields.Item(2).Value
                                End If
                                If chk2 >= 4 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues4.Visible = True
                                    window_multi.cbval3.Visible = True
                                    window_multi.lblValues4.Text = rec6.Fields.Item(3).Value
                                End If
                                If chk2 >= 5 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues5.Visible = True
                                    window_multi.cbval4.Visible = True
                                    window_multi.lblValues5.Text = rec6.Fields.Item(4).Value
                                End If
                                If chk2 >= 6 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues6.Visible = True
                                    window_multi.cbval5.Visible = True
                                    window_multi.lblValues6.Text = rec6.Fields.Item(5).Value
                                End If
                                If chk2 >= 7 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues7.Visible = True
                                    window_multi.cbval6.Visible = True
                                    window_multi.lblValues7.Text = rec6.Fields.Item(6).Value
                                End If
                                If chk2 >= 8 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues8.Visible = True
                                    window_multi.cbval7.Visible = True
                                    window_multi.lblValues8.Text = rec6.Fields.Item(7).Value
                                End If
                                If chk2 >= 9 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues9.Visible = True
                                    window_multi.cbval8.Visible = True
                                    window_multi.lblValues9.Text = rec6.Fields.Item(8).Value
                                End If
                                If chk2 >= 10 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues10.Visible = True
                                    window_multi.cbval9.Visible = True
                                    window_multi.lblValues10.Text = rec6.Fields.Item(9).Value
                                End If
                                If chk2 >= 11 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues11.Visible = True
                                    window_multi.cbval10.Visible = True
                                    window_multi.lblValues11.Text = rec6.Fields.Item(10).Value
                                End If
                                If chk2 >= 12 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues12.Visible = True
                                    window_multi.cbval11.Visible = True
                                    window_multi.lblValues12.Text = rec6.Fields.Item(11).Value
                                End If
                                If chk2 >= 13 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues13.Visible = True
                                    window_multi.cbval12.Visible = True
                                    window_multi.lblValues13.Text = rec6.Fields.Item(12).Value
                                End If
                                If chk2 >= 14 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues14.Visible = True
                                    window_multi.cbval13.Visible = True
                                    window_multi.lblValues14.Text = rec6.Fields.Item(13).Value
                                End If
                                If chk2 >= 15 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues15.Visible = True
                                    window_multi.cbval14.Visible = True
                                    window_multi.lblValues15.Text = rec6.Fields.Item(14).Value
                                End If
                                If chk2 >= 16 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues16.Visible = True
                                    window_multi.cbval15.Visible = True
                                    window_multi.lblValues16.Text = rec6.Fields.Item(15).Value
                                End If
                                If chk2 >= 17 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues17.Visible = True
                                    window_multi.cbval16.Visible = True
                                    window_multi.lblValues17.Text = rec6.Fields.Item(16).Value
                                End If
                                If chk2 >= 18 Then
                                    rec6.MoveLast()
                                    window_multi.lblValues18.Visible = True
                                    window_multi.cbval17.Visible = True
                                    window_multi.lblValues18.Text = rec6.Fields.Item(17).Value
                                End If

                                ' The form is shown only after every label and combo is filled.
                                ' Its caption and LblTitle1 then take lstMain's trimmed text,
                                ' replacing the lblDisplay text set at creation.
                                window_multi.Show()
                                window_multi.Text = Trim(lstMain.Text)
                                window_multi.LblTitle1.Text = Trim(lstMain.Text)
                            End If
                        End If


                    ElseIf [type] = "v" Then

                        ' Same layout as the general "p" branch but with no table-name check.
                        ' selection is not assigned here, so it keeps its earlier value.
                        Dim window_multi_v As New FrmMultiValues
                        window_multi_v.LblTitle1.Text = lblDisplay.Text

                        window_multi_v.lblValues1.Visible = False
                        window_multi_v.lblValues2.Visible = False
                        window_multi_v.lblValues3.Visible = False
                        window_multi_v.lblValues4.Visible = False
                        window_multi_v.lblValues5.Visible = False
                        window_multi_v.lblValues6.Visible = False
                        window_multi_v.lblValues7.Visible = False
                        window_multi_v.lblValues8.Visible = False
                        window_multi_v.lblValues9.Visible = False
                        window_multi_v.lblValues10.Visible = False
                        window_multi_v.lblValues11.Visible = False
                        window_multi_v.lblValues12.Visible = False
                        window_multi_v.lblValues13.Visible = False
                        window_multi_v.lblValues14.Visible = False
                        window_multi_v.lblValues15.Visible = False
                        window_multi_v.lblValues16.Visible = False
                        window_multi_v.lblValues17.Visible = False
                        window_multi_v.lblValues18.Visible = False

                        window_multi_v.cbval0.Visible = False
                        window_multi_v.cbval1.Visible = False
                        window_multi_v.cbval2.Visible = False
                        window_multi_v.cbval3.Visible = False
                        window_multi_v.cbval4.Visible = False
                        window_multi_v.cbval5.Visible = False
                        window_multi_v.cbval6.Visible = False
                        window_multi_v.cbval7.Visible = False
                        window_multi_v.cbval8.Visible = False
                        window_multi_v.cbval9.Visible = False
                        window_multi_v.cbval10.Visible = False
                        window_multi_v.cbval11.Visible = False
                        window_multi_v.cbval12.Visible = False
                        window_multi_v.cbval13.Visible = False
                        window_multi_v.cbval14.Visible = False
                        window_multi_v.cbval15.Visible = False
                        window_multi_v.cbval16.Visible = False
                        window_multi_v.cbval17.Visible = False

                        Dim chk1, chk2 As String
                        chk1 = CStr(rec4.Fields.Item(4).Value)

                        rec5 = New Recordset
                        rec5.Open("select  * from " & chk1, con)

                        rec6 = New Recordset
                        rec6.Open("select  * from " & chk1, con)

                        ' chk2 is the column count as text, as in the "p" branch, and the same
                        ' 18-column limit applies.
                        chk2 = CStr(rec5.Fields.Count)

                        If chk2 >= 1 Then
                            If Not rec5.Fields.Item(0).Value.ToString() = Nothing Then
                                window_multi_v.lblValues1.Visible = True
                                window_multi_v.cbval0.Visible = True

                                rec5.MoveLast()
                                window_multi_v.lblValues1.Text = CStr(rec5.Fields.Item(0).Value)


                                rec5.MoveLast()
                                rec5.MovePrevious()

                                Do While Not rec5.BOF
                                    window_multi_v.cbval0.Items.Add(rec5.Fields.Item(0).Value)
                                    If chk2 >= 2 Then
                                        window_multi_v.cbval1.Items.Add(rec5.Fields.Item(1).Value)
                                    End If
                                    If chk2 >= 3 Then
                                        window_multi_v.cbval2.Items.Add(rec5.Fields.Item(2).Value)
                                    End If
                                    If chk2 >= 4 Then
                                        window_multi_v.cbval3.Items.Add(rec5.Fields.Item(3).Value)
                                    End If
                                    If chk2 >= 5 Then
                                        window_multi_v.cbval4.Items.Add(rec5.Fields.Item(4).Value)
                                    End If
                                    If chk2 >= 6 Then
                                        window_multi_v.cbval5.Items.Add(rec5.Fields.Item(5).Value)
                                    End If
                                    If chk2 >= 7 Then
                                        window_multi_v.cbval6.Items.Add(rec5.Fields.Item(6).Value)
                                    End If
                                    If chk2 >= 8 Then
                                        window_multi_v.cbval7.Items.Add(rec5.Fields.Item(7).Value)
                                    End If
                                    If chk2 >= 9 Then
                                        window_multi_v.cbval8.Items.Add(rec5.Fields.Item(8).Value)
                                    End If
                                    If chk2 >= 10 Then
                                        window_multi_v.cbval9.Items.Add(rec5.Fields.Item(9).Value)
                                    End If
                                    If chk2 >= 11 Then
                                        window_multi_v.cbval10.Items.Add(rec5.Fields.Item(10).Value)
                                    End If
                                    If chk2 >= 12 Then
                                        window_multi_v.cbval11.Items.Add(rec5.Fields.Item(11).Value)
                                    End If
                                    If chk2 >= 13 Then
                                        window_multi_v.cbval12.Items.Add(rec5.Fields.Item(12).Value)
                                    End If
                                    If chk2 >= 14 Then
                                        window_multi_v.cbval13.Items.Add(rec5.Fields.Item(13).Value)
                                    End If
                                    If chk2 >= 15 Then
                                        window_multi_v.cbval14.Items.Add(rec5.Fields.Item(14).Value)
                                    End If
                                    If chk2 >= 16 Then
                                        window_multi_v.cbval15.Items.Add(rec5.Fields.Item(15).Value)
                                    End If
                                    If chk2 >= 17 Then
                                        window_multi_v.cbval16.Items.Add(rec5.Fields.Item(16).Value)
                                    End If
                                    If chk2 >= 18 Then
                                        window_multi_v.cbval17.Items.Add(rec5.Fields.Item(17).Value)
                                    End If
                                    rec5.MovePrevious()
                                Loop


                            End If
                        End If
                        If chk2 >= 2 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues2.Visible = True
                            window_multi_v.cbval1.Visible = True
                            window_multi_v.lblValues2.Text = rec6.Fields.Item(1).Value
                        End If
                        If chk2 >= 3 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues3.Visible = True
                            window_multi_v.cbval2.Visible = True
                            window_multi_v.lblValues3.Text = rec6.Fields.Item(2).Value
                        End If
                        If chk2 >= 4 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues4.Visible = True
                            window_multi_v.cbval3.Visible = True
                            window_multi_v.lblValues4.Text = rec6.Fields.Item(3).Value
                        End If
                        If chk2 >= 5 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues5.Visible = True
                            window_multi_v.cbval4.Visible = True
                            window_multi_v.lblValues5.Text = rec6.Fields.Item(4).Value
                        End If
                        If chk2 >= 6 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues6.Visible = True
                            window_multi_v.cbval5.Visible = True
                            window_multi_v.lblValues6.Text = rec6.Fields.Item(5).Value
                        End If
                        If chk2 >= 7 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues7.Visible = True
                            window_multi_v.cbval6.Visible = True
                            window_multi_v.lblValues7.Text = rec6.Fields.Item(6).Value
                        End If
                        If chk2 >= 8 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues8.Visible = True
                            window_multi_v.cbval7.Visible = True
                            window_multi_v.lblValues8.Text = rec6.Fields.Item(7).Value
                        End If
                        If chk2 >= 9 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues9.Visible = True
                            window_multi_v.cbval8.Visible = True
                            window_multi_v.lblValues9.Text = rec6.Fields.Item(8).Value
                        End If
                        If chk2 >= 10 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues10.Visible = True
                            window_multi_v.cbval9.Visible = True
                            window_multi_v.lblValues10.Text = rec6.Fields.Item(9).Value
                        End If
                        If chk2 >= 11 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues11.Visible = True
                            window_multi_v.cbval10.Visible = True
                            window_multi_v.lblValues11.Text = rec6.Fields.Item(10).Value
                        End If
                        If chk2 >= 12 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues12.Visible = True
                            window_multi_v.cbval11.Visible = True
                            window_multi_v.lblValues12.Text = rec6.Fields.Item(11).Value
                        End If
                        If chk2 >= 13 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues13.Visible = True
                            window_multi_v.cbval12.Visible = True
                            window_multi_v.lblValues13.Text = rec6.Fields.Item(12).Value
                        End If
                        If chk2 >= 14 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues14.Visible = True
                            window_multi_v.cbval13.Visible = True
                            window_multi_v.lblValues14.Text = rec6.Fields.Item(13).Value
                        End If
                        If chk2 >= 15 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues15.Visible = True
                            window_multi_v.cbval14.Visible = True
                            window_multi_v.lblValues15.Text = rec6.Fields.Item(14).Value
                        End If
                        If chk2 >= 16 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues16.Visible = True
                            window_multi_v.cbval15.Visible = True
                            window_multi_v.lblValues16.Text = rec6.Fields.Item(15).Value
                        End If
                        If chk2 >= 17 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues17.Visible = True
                            window_multi_v.cbval16.Visible = True
                            window_multi_v.lblValues17.Text = rec6.Fields.Item(16).Value
                        End If
                        If chk2 >= 18 Then
                            rec6.MoveLast()
                            window_multi_v.lblValues18.Visible = True
                            window_multi_v.cbval17.Visible = True
                            window_multi_v.lblValues18.Text = rec6.Fields.Item(17).Value
                        End If

                        ' Shown last and then titled from lstMain, as in the "p" branch.
                        window_multi_v.Show()
                        window_multi_v.Text = Trim(lstMain.Text)
                        window_multi_v.LblTitle1.Text = Trim(lstMain.Text)


                    End If
                ElseIf Len(value) > 6 Then
                    ' Constants-group IDs longer than 6 characters go to formdisd2. It looks the
                    ' ID up in tbMain, not tbConstMenu, and opens the formula screen.
                    formdisd2()

                End If
            Else
                ' rec1 is reused: it is closed if open, then reopened for the ID lookup.
                If Not rec1.State = ConnectionState.Closed Then
                    rec1.Close()
                End If
                ' tbMain column 0 is the ID, so strmnu below is the same ID that was searched for,
                ' read back as text.
                rec1.Open("select * from tbMain where ID =  '" & Replace(value, "'", "''") & "'", con)
                Dim strmnu As String
                strmnu = rec1.Fields.Item(0).Value.ToString()
                ' The ID's text length picks the formula screen. Under 6 characters goes to
                ' formdisdupdt, 6 or more to formdisd2; both load unit names and then show
                ' frmFormulaDisp1.
                If Len(strmnu) < 6 Then
                    formdisdupdt()
                Else
                    formdisd2()
                End If
                ' formdisdupdt and formdisd2 each replace rec1 with their own recordset and do not
                ' close it, so this Close ends the one they opened.
                rec1.Close()
            End If

        Catch ex As Exception
            ' One message covers any failure in the launch. A window already shown before the
            ' failure stays open.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the unit names for the tbMain row whose ID is value. Column 37, and column 38 or 39,
    ''' hold comma-separated unit IDs passed through DecryptText. Each ID is looked up in tbUnits,
    ''' and its column-1 name, also passed through DecryptText, goes into the same slot of
    ''' arrUnitNameorig or arrUnitNamemetnus. value must already be set by mainvalue.
    ''' </summary>
    Private Sub M_US_Units_func()
        flap11 = 1
        Try
            ' lblDisplay is empty until an item is picked, so this stops unit loading before any
            ' query.
            If Len(lblDisplay.Text) = 0 Then
                MsgBox("No Items Selected", 0, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If
            ' These two shared strings are reset at the start of every unit load, whatever they
            ' held for the previous item.
            strUnitsCSV = ""
            strformName = "a"

            ' DecryptText needs passwd_unit, and this field is set nowhere else in the class. Set
            ' it before any DecryptText call.
            passwd_unit = "dbwinck"

            ' rec1 may still hold an open recordset from an earlier launch, so it is closed only
            ' when its State is not Closed.
            If Not rec1.State = ConnectionState.Closed Then
                rec1.Close()
            End If
            rec1 = New Recordset
            ' The row is found by the ID in value, not by the title, so mainvalue must have run
            ' for the current selection.
            rec1.Open("select * from tbMain where ID =  '" & Replace(value, "'", "''") & "'", con)

            ' Column 37 is always the first unit list. Column 39 is read for the second list only
            ' when strunitmode is 2; mode 1 and any other value read column 38. frmMain_Load sets
            ' strunitmode to 1 each time the form loads.
            If strunitmode = 1 Then
                strUnitsCSVorig = DecryptText(rec1.Fields.Item(37).Value, passwd_unit)
                strUnitsCSVmetnus = DecryptText(rec1.Fields.Item(38).Value, passwd_unit)
            ElseIf strunitmode = 2 Then
                strUnitsCSVorig = DecryptText(rec1.Fields.Item(37).Value, passwd_unit)
                strUnitsCSVmetnus = DecryptText(rec1.Fields.Item(39).Value, passwd_unit)
            Else
                strUnitsCSVorig = DecryptText(rec1.Fields.Item(37).Value, passwd_unit)
                strUnitsCSVmetnus = DecryptText(rec1.Fields.Item(38).Value, passwd_unit)
            End If
            ' id_metric and id_us always come from columns 38 and 39, whichever column strunitmode
            ' chose for the second list.
            id_metric = DecryptText(rec1.Fields.Item(38).Value, passwd_unit)
            id_us = DecryptText(rec1.Fields.Item(39).Value, passwd_unit)
            rec2 = New Recordset
            Dim i, j As Integer
            Try
                ' For example, the list "12,7,9999" splits into three IDs at indexes 0 to 2. Slots
                ' 0 and 1 get names from tbUnits, and slot 2 is cleared. arrUnitNamemetnus is not
                ' resized, so it must already have a slot for every ID; otherwise the write throws
                ' and the message box appears.
                arrUnitIDmetnus = strUnitsCSVmetnus.Split(",")
                ' Each pass reopens and closes the same rec2. If a UID has no row in tbUnits,
                ' reading Fields throws and the message box is shown. The remaining name slots
                ' then keep whatever an earlier launch left in them.
                For i = 0 To UBound(arrUnitIDmetnus)
                    ' A unit ID of "9999" marks an empty slot. That slot's ID and name are set to
                    ' Nothing, and every other slot keeps its position. For example, "a,9999,b"
                    ' fills names 0 and 2 and leaves name 1 as Nothing, so a label built from slot
                    ' 1 reads "Voltage ()".
                    If arrUnitIDmetnus(i) = "9999" Then
                        arrUnitIDmetnus(i) = Nothing
                        arrUnitNamemetnus(i) = Nothing
                    Else
                        ' rec2 is opened and closed once per ID, so a list of four IDs runs four
                        ' tbUnits queries on the same recordset object.
                        rec2.Open("Select * from tbUnits where UID = '" & Replace(arrUnitIDmetnus(i), "'", "''") & "' ", con)
                        arrUnitNamemetnus(i) = DecryptText(rec2.Fields.Item(1).Value, passwd_unit)
                        rec2.Close()
                    End If
                Next i
            Catch exp As Exception
                ' A failure stops only this list. The original-unit list below is still loaded.
                MsgBox(exp.Message)
            End Try
            rec3 = New Recordset
            Try
                ' The column-37 list follows the same rule, filling arrUnitIDorig and
                ' arrUnitNameorig through rec3.
                arrUnitIDorig = strUnitsCSVorig.Split(",")
                For j = 0 To UBound(arrUnitIDorig)
                    If arrUnitIDorig(j) = "9999" Then
                        arrUnitIDorig(j) = Nothing
                        arrUnitNameorig(j) = Nothing
                    Else
                        rec3.Open("Select * from tbUnits where UID = '" & Replace(arrUnitIDorig(j), "'", "''") & "' ", con)
                        arrUnitNameorig(j) = DecryptText(rec3.Fields.Item(1).Value, passwd_unit)
                        rec3.Close()
                    End If
                Next j
            Catch exp As Exception
                MsgBox(exp.Message)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same unit loading as M_US_Units_func, followed by opening frmFormulaDisp1. Changes to the
    ''' unit columns or the "9999" rule must be made in all three copies.
    ''' </summary>
    Private Sub formdisdupdt()
        flap11 = 1

        Try
            If Len(lblDisplay.Text) = 0 Then
                MsgBox("No Items Selected", 0, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If
            strUnitsCSV = ""
            strformName = "a"

            passwd_unit = "dbwinck"

            If Not rec1.State = ConnectionState.Closed Then
                rec1.Close()
            End If
            rec1 = New Recordset
            ' Same lookup as M_US_Units_func, but id_metric and id_us are not read here. They keep
            ' the values from the last M_US_Units_func call.
            rec1.Open("select * from tbMain where ID =  '" & Replace(value, "'", "''") & "'", con)

            If strunitmode = 1 Then
                strUnitsCSVorig = DecryptText(rec1.Fields.Item(37).Value, passwd_unit)
                strUnitsCSVmetnus = DecryptText(rec1.Fields.Item(38).Value, passwd_unit)
            ElseIf strunitmode = 2 Then
                strUnitsCSVorig = DecryptText(rec1.Fields.Item(37).Value, passwd_unit)
                strUnitsCSVmetnus = DecryptText(rec1.Fields.Item(39).Value, passwd_unit)
            Else
                strUnitsCSVorig = DecryptText(rec1.Fields.Item(37).Value, passwd_unit)
                strUnitsCSVmetnus = DecryptText(rec1.Fields.Item(38).Value, passwd_unit)
            End If
            rec2 = New Recordset
            Dim i, j As Integer
            Try
                arrUnitIDmetnus = strUnitsCSVmetnus.Split(",")
                For i = 0 To UBound(arrUnitIDmetnus)
                    If arrUnitIDmetnus(i) = "9999" Then
                        arrUnitIDmetnus(i) = Nothing
                        arrUnitNamemetnus(i) = Nothing
                    Else
                        rec2.Open("Select * from tbUnits where UID = '" & Replace(arrUnitIDmetnus(i), "'", "''") & "' ", con)
                        arrUnitNamemetnus(i) = DecryptText(rec2.Fields.Item(1).Value, passwd_unit)
                        rec2.Close()
                    End If
                Next i
            Catch exp As Exception
                MsgBox(exp.Message)
            End Try
            rec3 = New Recordset
            Try
                arrUnitIDorig = strUnitsCSVorig.Split(",")
                For j = 0 To UBound(arrUnitIDorig)
                    If arrUnitIDorig(j) = "9999" Then
                        arrUnitIDorig(j) = Nothing
                        arrUnitNameorig(j) = Nothing
                    Else
                        rec3.Open("Select * from tbUnits where UID = '" & Replace(arrUnitIDorig(j), "'", "''") & "' ", con)
                        arrUnitNameorig(j) = DecryptText(rec3.Fields.Item(1).Value, passwd_unit)
                        rec3.Close()
                    End If
                Next j
            Catch exp As Exception
                MsgBox(exp.Message)
            End Try

            ' The formula screen opens after both unit lists are loaded, even if a lookup failed,
            ' because the inner Catches only show a message and do not exit.
            Dim formula As New frmFormulaDisp1
            formula.Show()
            formula.Text = Trim(lstMain.Text)
            formula.Label1.Text = Trim(lstMain.Text)
            formula.lbltitle.Text = Trim(lstMain.Text)
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Same as formdisdupdt.
    ''' </summary>
    Private Sub formdisd2()
        flap11 = 1
        Try
            If Len(lblDisplay.Text) = 0 Then
                MsgBox("No Items Selected", 0, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If
            strUnitsCSV = ""
            strformName = "a"

            passwd_unit = "dbwinck"

            ' Here rec1 is closed inside a Try that ignores any error, instead of testing its
            ' State first as formdisdupdt does.
            Try
                rec1.Close()
            Catch ex As Exception
            End Try
            rec1 = New Recordset
            rec1.Open("select * from tbMain where ID =  '" & Replace(value, "'", "''") & "'", con)

            If strunitmode = 1 Then
                strUnitsCSVorig = DecryptText(rec1.Fields.Item(37).Value, passwd_unit)
                strUnitsCSVmetnus = DecryptText(rec1.Fields.Item(38).Value, passwd_unit)
            ElseIf strunitmode = 2 Then
                strUnitsCSVorig = DecryptText(rec1.Fields.Item(37).Value, passwd_unit)
                strUnitsCSVmetnus = DecryptText(rec1.Fields.Item(39).Value, passwd_unit)
            Else
                strUnitsCSVorig = DecryptText(rec1.Fields.Item(37).Value, passwd_unit)
                strUnitsCSVmetnus = DecryptText(rec1.Fields.Item(38).Value, passwd_unit)
            End If
            rec2 = New Recordset
            Dim i, j As Integer
            Try
                arrUnitIDmetnus = strUnitsCSVmetnus.Split(",")
                For i = 0 To UBound(arrUnitIDmetnus)
                    If arrUnitIDmetnus(i) = "9999" Then
                        arrUnitIDmetnus(i) = Nothing
                        arrUnitNamemetnus(i) = Nothing
                    Else
                        rec2.Open("Select * from tbUnits where UID = '" & Replace(arrUnitIDmetnus(i), "'", "''") & "' ", con)
                        arrUnitNamemetnus(i) = DecryptText(rec2.Fields.Item(1).Value, passwd_unit)
                        rec2.Close()
                    End If
                Next i
            Catch exp As Exception
                MsgBox(exp.Message)
            End Try
            rec3 = New Recordset
            Try
                arrUnitIDorig = strUnitsCSVorig.Split(",")
                For j = 0 To UBound(arrUnitIDorig)
                    If arrUnitIDorig(j) = "9999" Then
                        arrUnitIDorig(j) = Nothing
                        arrUnitNameorig(j) = Nothing
                    Else
                        rec3.Open("Select * from tbUnits where UID = '" & Replace(arrUnitIDorig(j), "'", "''") & "' ", con)
                        arrUnitNameorig(j) = DecryptText(rec3.Fields.Item(1).Value, passwd_unit)
                        rec3.Close()
                    End If
                Next j
            Catch exp As Exception
                MsgBox(exp.Message)
            End Try
            Dim formula As New frmFormulaDisp1
            formula.Show()
            formula.Text = Trim(lstMain.Text)
            formula.Label1.Text = Trim(lstMain.Text)
            formula.lbltitle.Text = Trim(lstMain.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Has no Handles clause. When called, Application.Exit closes every open form of the
    ''' application.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        flap11 = 1
        ' Each tap creates a new instance, so repeated taps open several copies of the window.
        Dim Window As New MxCalcSE
        Window.Show()
    End Sub

    ''' <summary>
    ''' When this form becomes active again, the next close is treated as quitting the application.
    ''' </summary>
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        flap11 = 0
    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try

            ' Saved only if a group was picked or restored. Otherwise the values already stored
            ' are left as they were.
            If Len(GIDSAVEREGISTRY) <> 0 Then

                ' The name is written whenever an ID exists, even if the name itself is empty.
                SetValueGID("CYVELORTech", "CGEPGID", GIDSAVEREGISTRY)
                SetValueGID("CYVELORTech", "CGEPGNAME", GNAMESAVE_REGISTRY)

            Else
            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        Try
            ' Every method that opens another window sets flap11 to 1, and Activated sets it back
            ' to 0. Closing this form while it is the active window ends the application.
            If flap11 = 0 Then
                ' ExitThread stops this thread's message loop, which also closes the other forms
                ' opened on it. When flap11 is 1, only this form closes.
                Application.ExitThread()
            End If
        Catch
        End Try
    End Sub

    Private Sub MenuItem5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        hlp.Help()

    End Sub

    ''' <summary>
    ''' Same steps as MenuItem6_Click, but this one is wired to the menu item through Handles.
    ''' </summary>
    Private Sub MenuItem6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        flap11 = 1
        Dim window As New frmAbout
        window.Show()
    End Sub

    Private Sub MenuItem9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim window As New frmLicense
        window.Show()
    End Sub

    Private Sub lblDisplay_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDisplay.GotFocus
        ' lblDisplay is a TextBox, and mainvalue looks the item up by its text. Moving focus to
        ' the hidden TextBox1 keeps it from being typed in.
        TextBox1.Focus()
    End Sub


    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click

        ' Unlike MenuItem11_Click, this handler does not set flap11 before opening its window.
        ' MenuItem12_Click and MenuItem4_Click also leave it unchanged.
        Dim window As New frmMainSettings()
        window.Show()


    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        flap11 = 1
        Dim window As New frmoption
        window.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Dim window As New frmNew
        window.Show()

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim window As New frmLicense
        window.Show()

    End Sub

End Class

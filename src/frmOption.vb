' Lets the user move records between two lists: lst1 holds rows whose flag column is "0" and lst2
' holds rows whose flag is "1". The table is one of four picked by the radio buttons: groups,
' formulas, properties or units. Each mode button stores a mode number in bytflgIndex and binds
' both lists; for formulas and units it instead fills cbProperty1 with parents, and a change of
' selection there reloads the lists. The four arrow handlers read bytflgIndex, rewrite the flag by
' column position through the shared recordsets rec1 to rec4 on con, then call the mode's loader
' again so the lists show the new split. Load picks a layout from the form size and starts in
' group mode, and only after that does Resize re-lay the controls when the screen turns.
Imports System.ComponentModel
Imports InTheHand.AdoceNet
Imports InTheHand.Data.Adoce
Public Class frmoption

    ''' <summary>
    ''' Set True at the end of Load; Resize does nothing until then, so no orientation layout is
    ''' applied before Load has placed the controls.
    ''' </summary>
    Private bool_Intialize As Boolean
    Private bool_LandScape As Boolean
    Private bool_Potrait As Boolean
    ''' <summary>
    ''' Current mode, read by every arrow handler: 0 units, 1 formulas, 2 groups, 3 properties. It
    ''' is set only by the four mode button handlers.
    ''' </summary>
    Private bytflgIndex As Byte
    Dim bytTempIndex As Byte
    Dim bytTempFlg As Byte
    Dim controll As Integer
    Dim i As Integer
    Dim flap As String
    Dim flap1 As String
    ''' <summary>
    ''' Key passed to DecryptText when unit names are listed; str_passwd holds the same text for
    ''' EncryptText in the arrow handlers. The two must match, or the encrypted lookup of a listed
    ''' name finds no row.
    ''' </summary>
    Dim passwd_unit As String
    Dim str_passwd As String

    ''' <summary>
    ''' The four arrow buttons are PictureButtons built here after InitializeComponent, so IList1
    ''' already exists when their images are taken from it. The bounds set here are the same
    ''' portrait positions that Potrait applies later.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        FitScreen(Me)

        Me.rightarr = New PictureButton
        Me.rightarr.Parent = Me
        Me.rightarr.Bounds = New Rectangle(99, 109, 38, 20)
        Me.rightarr.ForeColor = System.Drawing.Color.Black
        ' Images come in normal and pressed pairs from IList1: 2 and 3 for the single right arrow,
        ' 0 and 1 left, 6 and 7 double right, 4 and 5 double left.
        Me.rightarr.BackgroundImage = IList1.Images(2)
        Me.rightarr.PressedImage = IList1.Images(3)

        Me.leftarr = New PictureButton
        Me.leftarr.Parent = Me
        Me.leftarr.Bounds = New Rectangle(99, 129, 38, 20)
        Me.leftarr.ForeColor = System.Drawing.Color.Black
        Me.leftarr.BackgroundImage = IList1.Images(0)
        Me.leftarr.PressedImage = IList1.Images(1)

        Me.rightdblarr = New PictureButton
        Me.rightdblarr.Parent = Me
        Me.rightdblarr.Bounds = New Rectangle(99, 199, 38, 20)
        Me.rightdblarr.ForeColor = System.Drawing.Color.Black
        Me.rightdblarr.BackgroundImage = IList1.Images(6)
        Me.rightdblarr.PressedImage = IList1.Images(7)

        Me.leftdblarr = New PictureButton
        Me.leftdblarr.Parent = Me
        Me.leftdblarr.Bounds = New Rectangle(99, 219, 38, 20)
        Me.leftdblarr.ForeColor = System.Drawing.Color.Black
        Me.leftdblarr.BackgroundImage = IList1.Images(4)
        Me.leftdblarr.PressedImage = IList1.Images(5)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside the quoted literals of the SQL built in
    ''' this form; for example it's becomes it''s. Nothing is returned as Nothing.
    ''' </summary>
    Private Function SqlQuote(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Form size picks the layout: 240 wide by 268 high, or 320 by 188, sets Device_Type 1 and lays
    ''' out by screen orientation, while the square sizes listed set Device_Type 2 and maximize the
    ''' form. Any other size keeps the constructor layout and leaves Device_Type unchanged. Layout
    ''' errors are swallowed so the mode setup below still runs.
    ''' </summary>
    Private Sub frmoption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If (Me.Height = 268 And Me.Width = 240) Or (Me.Height = 188 And Me.Width = 320) Then   'portrainLandscape
                Me.WindowState = FormWindowState.Normal
                Device_Type = 1
                Loadcontrols()

            ElseIf (Me.Height = 240 And Me.Width = 240) Or (Me.Height = 240 And Me.Width = 188) Or (Me.Height = 188 And Me.Width = 240) Or (Me.Height = 214 And Me.Width = 240) Or (Me.Height = 240 And Me.Width = 214) Then 'SquareHi
                Me.WindowState = FormWindowState.Maximized
                Device_Type = 2
                Loadcontrols_Square()
            End If
        Catch

        End Try

        ' Starts in group mode: checking rbutGroup and calling its handler directly binds both
        ' lists to tbGroup.
        Me.rbutGroup.Enabled = True
        Me.rbutGroup.Checked = True
        rbutGroup_Click(sender, e)
        Me.cbProperty1.Visible = False
        ' Only from here on may Resize act.
        bool_Intialize = True
    End Sub

    ''' <summary>
    ''' A screen wider than high gets LandScape and a taller one gets Potrait; on an exactly square
    ''' screen neither is called and the current bounds remain.
    ''' </summary>
    Public Sub Loadcontrols()
        Try   'portrainLandscape
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                LandScape()
            ElseIf System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width < System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                Potrait()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Layout for a 320-wide screen: the lists sit side by side with the four arrows stacked
    ''' between them at x 132, and lblDisplay spans the width below them.
    ''' </summary>
    Public Sub LandScape()

        Me.rightarr.Bounds = New Rectangle(132, 68, 38, 18)
        Me.leftarr.Bounds = New Rectangle(132, 86, 38, 18)
        Me.rightdblarr.Bounds = New Rectangle(132, 104, 38, 18)
        Me.leftdblarr.Bounds = New Rectangle(132, 122, 38, 18)
        Me.lblDisplay.Location = New System.Drawing.Point(8, 146)
        Me.lblDisplay.Size = New System.Drawing.Size(302, 18)
        Me.lst2.Location = New System.Drawing.Point(172, 68)
        Me.lst2.Size = New System.Drawing.Size(138, 72)
        Me.lst1.Location = New System.Drawing.Point(6, 68)
        Me.lst1.Size = New System.Drawing.Size(124, 72)
        Me.Label2.Location = New System.Drawing.Point(214, 52)
        Me.Label2.Size = New System.Drawing.Size(30, 16)
        Me.Label1.Location = New System.Drawing.Point(50, 52)
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.cbProperty1.Location = New System.Drawing.Point(6, 28)
        Me.cbProperty1.Size = New System.Drawing.Size(304, 22)
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Size = New System.Drawing.Size(320, 2)
        Me.rbutUnit.Location = New System.Drawing.Point(264, 2)
        Me.rbutUnit.Size = New System.Drawing.Size(44, 20)
        Me.rButProperty.Location = New System.Drawing.Point(176, 2)
        Me.rButProperty.Size = New System.Drawing.Size(64, 20)
        Me.rbutFormula.Location = New System.Drawing.Point(84, 2)
        Me.rbutFormula.Size = New System.Drawing.Size(64, 20)
        Me.rbutGroup.Location = New System.Drawing.Point(6, 2)
        Me.rbutGroup.Size = New System.Drawing.Size(54, 20)

    End Sub

    ''' <summary>
    ''' Layout for a 240-wide screen: lists 100 wide and 156 high on either side, single arrows at y
    ''' 109 and 129, double arrows lower at 199 and 219, and lblDisplay under the lists.
    ''' </summary>
    Public Sub Potrait()

        Me.rightarr.Bounds = New Rectangle(99, 109, 38, 20)
        Me.leftarr.Bounds = New Rectangle(99, 129, 38, 20)
        Me.rightdblarr.Bounds = New Rectangle(99, 199, 38, 20)
        Me.leftdblarr.Bounds = New Rectangle(99, 219, 38, 20)
        Me.lblDisplay.Location = New System.Drawing.Point(2, 250)
        Me.lblDisplay.Size = New System.Drawing.Size(236, 20)
        Me.lst2.Location = New System.Drawing.Point(137, 87)
        Me.lst2.Size = New System.Drawing.Size(100, 156)
        Me.lst1.Location = New System.Drawing.Point(-1, 87)
        Me.lst1.Size = New System.Drawing.Size(100, 156)
        Me.Label2.Location = New System.Drawing.Point(139, 65)
        Me.Label2.Size = New System.Drawing.Size(30, 20)
        Me.Label1.Location = New System.Drawing.Point(1, 65)
        Me.Label1.Size = New System.Drawing.Size(46, 20)
        Me.cbProperty1.Location = New System.Drawing.Point(-1, 37)
        Me.cbProperty1.Size = New System.Drawing.Size(240, 22)
        Me.Panel1.Location = New System.Drawing.Point(-15, 33)
        Me.Panel1.Size = New System.Drawing.Size(270, 3)
        Me.rbutUnit.Location = New System.Drawing.Point(193, 8)
        Me.rbutUnit.Size = New System.Drawing.Size(44, 20)
        Me.rButProperty.Location = New System.Drawing.Point(125, 8)
        Me.rButProperty.Size = New System.Drawing.Size(64, 20)
        Me.rbutFormula.Location = New System.Drawing.Point(57, 8)
        Me.rbutFormula.Size = New System.Drawing.Size(64, 20)
        Me.rbutGroup.Location = New System.Drawing.Point(-1, 8)
        Me.rbutGroup.Size = New System.Drawing.Size(54, 20)

    End Sub

    ''' <summary>
    ''' Layout for the square sizes for which Load sets Device_Type 2: shorter lists, 86 high, with
    ''' the four arrows stacked 22 pixels apart between them.
    ''' </summary>
    Public Sub Loadcontrols_Square()

        Me.rightarr.Bounds = New Rectangle(98, 76, 38, 20)
        Me.leftarr.Bounds = New Rectangle(98, 98, 38, 20)
        Me.rightdblarr.Bounds = New Rectangle(98, 120, 38, 20)
        Me.leftdblarr.Bounds = New Rectangle(98, 142, 38, 20)
        Me.lblDisplay.Location = New System.Drawing.Point(2, 168)
        Me.lblDisplay.Size = New System.Drawing.Size(228, 20)
        Me.lst2.Location = New System.Drawing.Point(138, 76)
        Me.lst2.Size = New System.Drawing.Size(94, 86)
        Me.lst1.Location = New System.Drawing.Point(2, 76)
        Me.lst1.Size = New System.Drawing.Size(94, 86)
        Me.Label2.Location = New System.Drawing.Point(148, 56)
        Me.Label2.Size = New System.Drawing.Size(32, 18)
        Me.Label1.Location = New System.Drawing.Point(54, 56)
        Me.Label1.Size = New System.Drawing.Size(46, 18)
        Me.cbProperty1.Location = New System.Drawing.Point(2, 32)
        Me.cbProperty1.Size = New System.Drawing.Size(232, 22)
        Me.Panel1.Location = New System.Drawing.Point(0, 28)
        Me.Panel1.Size = New System.Drawing.Size(240, 2)
        Me.rbutUnit.Location = New System.Drawing.Point(182, 8)
        Me.rbutUnit.Size = New System.Drawing.Size(50, 20)
        Me.rButProperty.Location = New System.Drawing.Point(118, 8)
        Me.rButProperty.Size = New System.Drawing.Size(64, 20)
        Me.rbutFormula.Location = New System.Drawing.Point(56, 8)
        Me.rbutFormula.Size = New System.Drawing.Size(64, 20)
        Me.rbutGroup.Location = New System.Drawing.Point(2, 8)
        Me.rbutGroup.Size = New System.Drawing.Size(54, 20)

    End Sub

    ''' <summary>
    ''' Only the two Device_Type 1 sizes are re-laid here. For example, a 240 by 268 form whose
    ''' screen turns to 320 by 240 gets LandScape, because the screen is now wider than high.
    ''' </summary>
    Private Sub frmoption_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            If bool_Intialize = False Then Exit Sub
            If (Me.Height = 268 And Me.Width = 240) Or (Me.Height = 188 And Me.Width = 320) Then   'portrainLandscape
                If (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) Then
                    If Not bool_LandScape Then
                        LandScape()
                    End If
                    bool_Potrait = False
                ElseIf System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width < System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                    If Not bool_Potrait Then
                        Potrait()
                    End If
                    bool_LandScape = False
                End If
            Else
                If Device_Type = 3 Then  'SquareLow
                    If (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) Then
                        If Not bool_LandScape Then

                        End If
                        bool_Potrait = False
                    ElseIf System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width < System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                        If Not bool_Potrait Then

                        End If
                        bool_LandScape = False
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        hlp.Help()
    End Sub
    ''' <summary>
    ''' Reloads lst1 and lst2 for the parent chosen in the combo and records its value in
    ''' option_propid, which the unit arrows later use to find rows. The arrow handlers also call
    ''' this directly after writing, so the lists refresh.
    ''' </summary>
    Private Sub cbProperty1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbProperty1.SelectedIndexChanged

        Dim id As String
        id = cbProperty1.SelectedValue.ToString()
        option_propid = id
        ' Formulas: tbMain rows whose GID equals SID of the selected group go to lst1 when DF is 0
        ' and to lst2 when DF is 1. Each list keeps ID as its value for the single arrows.
        If rbutFormula.Checked Then
            Dim adp As AdoceDataAdapter = New AdoceDataAdapter("select * from tbMain where GID='" + SqlQuote(SID(id)) + "' and DF ='0'order by Title asc", con1)
            Dim ds As DataSet = New DataSet("tbl_Category")
            adp.Fill(ds, "tbl_Category")
            Me.lst1.DataSource = ds.Tables("tbl_Category")
            Me.lst1.DisplayMember = "Title"
            Me.lst1.ValueMember = "ID".ToString()

            Dim adp1 As AdoceDataAdapter = New AdoceDataAdapter("select * from tbMain where GID='" + SqlQuote(SID(id)) + "' and DF ='1'order by Title asc", con1)
            Dim ds1 As DataSet = New DataSet("tbl_Category")
            adp1.Fill(ds1, "tbl_Category")
            Me.lst2.DataSource = ds1.Tables("tbl_Category")
            Me.lst2.DisplayMember = "Title"
            Me.lst2.ValueMember = "ID".ToString()


        ElseIf rbutUnit.Checked Then
            ' Units: names in tbUnits are stored encrypted, so column 1 of each row is decrypted
            ' and the plain strings are bound. These lists have no ValueMember, so the unit arrows
            ' work from the shown text.
            passwd_unit = "dbwinck"
            ' A recordset left open from earlier use is closed before rec1 is replaced.
            If rec1 Is Nothing OrElse rec1.State = ObjectStateEnum.adStateClosed Then
            Else
                rec1.Close()
            End If
            rec1 = New Recordset
            Dim x1 As New ArrayList
            ' DF '0' units of the property fill lst1 here and DF '1' units fill lst2 below; both
            ' are sorted on the stored UName column.
            rec1.Open("select * from tbUnits  where PropID='" + SqlQuote(SID(id)) + "' and DF='0'order by UName asc", con)
            While Not rec1.EOF

                Dim enpw As String
                enpw = rec1.Fields(1).Value
                x1.Add(DecryptText(enpw, passwd_unit))
                rec1.MoveNext()

            End While

            Me.lst1.DataSource = x1
            ' A new list is made so that refilling it below does not change the list already bound
            ' to lst1.
            x1 = New ArrayList
            rec1.Close()

            If rec2 Is Nothing OrElse rec2.State = ObjectStateEnum.adStateClosed Then
            Else
                rec2.Close()
            End If
            rec2 = New Recordset
            rec2.Open("select * from tbUnits  where PropID='" + SqlQuote(SID(id)) + "' and DF='1'order by UName asc", con)
            While Not rec2.EOF
                Dim enpw As String
                enpw = rec2.Fields(1).Value
                x1.Add(DecryptText(enpw, passwd_unit))
                rec2.MoveNext()
            End While
            ' lst2 gets a copy because x1 is cleared on the next line; binding x1 itself would
            ' leave lst2 bound to an emptied list.
            Me.lst2.DataSource = New ArrayList(x1)
            x1.Clear()
            rec2.Close()

        End If
        ' Focus leaves the combo once the lists are filled.
        Me.Label1.Focus()


    End Sub
    ''' <summary>
    ''' Moves the selected lst1 item to lst2 by writing "1" to its flag. Each mode has its own Try
    ''' block guarded by bytflgIndex, so only one block does work. Any exception in it, such as no
    ''' selection or no matching row, is reported through NoData rather than raised.
    ''' </summary>
    Private Sub rightarr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rightarr.Click
        Dim flag As Integer = 0
        '--------to Move from  to 1
        If lst1.Text = vbNullString Then
            ' An empty lst1 text means nothing is selected or the list is empty, so nothing is
            ' written.
            NoData()
            Exit Sub
        End If
        Try
            If (bytflgIndex = 2) Then  ' for  Group 
                MsgBox("Changes will take effect after you restart the applicatoin.")
                Dim id As String
                id = lst1.SelectedValue.ToString()
                rec1 = New Recordset
                ' In group mode lst1 uses GID as its value member, so SelectedValue is the tbGroup
                ' key. Field 5 is then written by position, and it must be the GrpDF column the
                ' lists filter on for the move to show.
                rec1.Open("select * from tbGroup where GID='" + SqlQuote(id) + "'", con, LockType.adLockOptimistic, CommandType.Text)
                rec1.Fields(5).Value = "1"
                rec1.Update()
                rec1.Close()
                ' Rebinding both lists shows the group on the right.
                rbutGroup_Click(sender, e)
            End If
        Catch
            NoData()
        End Try
        Try

            If (bytflgIndex = 1) Then   '  for Formula

                Dim id As String
                id = lst1.SelectedValue.ToString()
                If rec2 Is Nothing OrElse rec2.State = ObjectStateEnum.adStateClosed Then
                Else
                    rec2.Close()
                End If
                rec2 = New Recordset
                rec2.Open("select * from tbMain where ID='" + SqlQuote(id) + "'", con, LockType.adLockOptimistic, CommandType.Text)
                ' Field 49 of tbMain is written by position as the flag the lists filter on as DF.
                rec2.Fields(49).Value = "1"
                rec2.Update()
                rec2.Close()
                ' Calling the combo handler reloads the formula lists for the same group.
                cbProperty1_SelectedIndexChanged(sender, e)
            End If

        Catch
            NoData()
        End Try

        Try
            If bytflgIndex = 3 Then  '   for  Property
                Dim id3 As String
                id3 = lst1.SelectedValue.ToString()
                rec3 = New Recordset
                rec3.Open("select * from tbProperty where PropID='" + SqlQuote(id3) + "'", con, LockType.adLockOptimistic, CommandType.Text)
                ' Field 2 of tbProperty is written as the DF flag the property lists filter on.
                rec3.Fields(2).Value = "1"
                rec3.Update()
                rec3.Close()
                rButProperty_Click(sender, e)
            End If
        Catch ex As Exception
            NoData()
        End Try

        Try

            If (bytflgIndex = 0) Then   'for Unit

                ' Unit lists hold decrypted strings with no value member, so the shown text is the
                ' only key. Encrypting it with the same key used for the listing gives the stored
                ' UName to search for.
                Dim unitText As String = lst1.Text
                str_passwd = "dbwinck"
                rec4 = New Recordset
                rec4.Open("select * from tbUnits where UName='" + SqlQuote(EncryptText(unitText, str_passwd)) + "'", con, LockType.adLockOptimistic, CommandType.Text)
                ' If no row of that name has column 3 equal to SID(option_propid), the loop stops
                ' at EOF and the write below fails, which the Catch reports through NoData.
                While Not rec4.EOF AndAlso rec4.Fields(3).Value <> SID(option_propid)
                    rec4.MoveNext()
                End While
                ' Column 4 of tbUnits is written by position as the DF flag; when several rows
                ' share the UName, the row of the selected property is changed.
                rec4.Fields(4).Value = "1"
                rec4.Update()
                rec4.Close()
                cbProperty1_SelectedIndexChanged(sender, e)
            End If

        Catch
            NoData()
        End Try

    End Sub
    ''' <summary>
    ''' Shared message both for an empty list and for any exception caught in the arrow handlers.
    ''' </summary>
    Sub NoData()
        MsgBox("No Data For This Operation")
    End Sub
    ''' <summary>
    ''' Moves every item of the current mode to lst2 by writing "1" into the flag of each row in
    ''' scope, with one Update per row, then reloads the lists as the single arrow does.
    ''' </summary>
    Private Sub rightdblarr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rightdblarr.Click

        lst2.Focus()
        ' A blank lst1 means there is nothing left to move.
        If lst1.Text = vbNullString Then
            NoData()
            Exit Sub
        End If

        Try
            If (bytflgIndex = 2) Then  ' for  Group 
                MsgBox("Changes will take effect after you restart the applicatoin.")
                '-------- close rec if it is closed then again open it.


                If rec1.State = ObjectStateEnum.adStateClosed Then
                Else
                    rec1.Close()
                End If
                rec1 = New Recordset
                ' No filter: every tbGroup row is flagged, not only those shown.
                rec1.Open("select * from tbGroup", con, LockType.adLockOptimistic, CommandType.Text)
                While rec1.EOF = False

                    rec1.Fields(5).Value = "1"
                    rec1.Update()
                    rec1.MoveNext()

                End While

                rec1.Close()
                rbutGroup_Click(sender, e)
            End If
        Catch
            NoData()
        End Try

        Try
            If (bytflgIndex = 1) Then  ' for formula 

                Dim id As String
                ' Every tbMain row whose GID equals SID of the group selected in the combo is
                ' flagged, the key the lists were loaded by.
                id = CType(cbProperty1.SelectedValue, String)

                If rec2.State = ObjectStateEnum.adStateClosed Then
                Else
                    rec2.Close()
                End If
                rec2 = New Recordset
                rec2.Open("select * from tbMain where GID = '" + SqlQuote(SID(id)) + "'", con, LockType.adLockOptimistic, CommandType.Text)
                While rec2.EOF = False

                    rec2.Fields(49).Value = "1"
                    rec2.Update()
                    rec2.MoveNext()

                End While

                rec2.Close()
                cbProperty1_SelectedIndexChanged(sender, e)
            End If
        Catch
            NoData()
        End Try

        Try

            If bytflgIndex = 3 Then  ' for Property

                If rec3.State = ObjectStateEnum.adStateClosed Then
                Else
                    rec3.Close()
                End If
                rec3 = New Recordset
                ' Every tbProperty row is flagged.
                rec3.Open("select * from tbProperty ", con, LockType.adLockOptimistic, CommandType.Text)
                While rec3.EOF = False

                    rec3.Fields(2).Value = "1"
                    rec3.Update()
                    rec3.MoveNext()

                End While
                rec3.Close()
                rButProperty_Click(sender, e)
            End If
        Catch ex As Exception
            NoData()
        End Try

        Try

            If (bytflgIndex = 0) Then   'for Unit

                Dim id4 As String
                id4 = option_propid
                If rec4.State = ObjectStateEnum.adStateClosed Then
                Else
                    rec4.Close()
                End If
                rec4 = New Recordset
                ' The scope is the units of the property chosen in the combo, taken from
                ' option_propid as set by the last combo change.
                rec4.Open("select * from tbUnits where PropID= '" + SqlQuote(SID(id4)) + "'", con, LockType.adLockOptimistic, CommandType.Text)
                While (rec4.EOF = False)

                    rec4.Fields(4).Value = "1"
                    rec4.Update()

                    rec4.MoveNext()
                End While
                rec4.Close()
                cbProperty1_SelectedIndexChanged(sender, e)
                ' Selects the first unit on the right after the reload.
                Me.lst2.SelectedIndex = 0
            End If

        Catch
            NoData()
        End Try


    End Sub
    ''' <summary>
    ''' Mirror of rightarr_Click: the selected lst2 item goes back to lst1 by writing "0" to the
    ''' same flag columns, with the same per-mode Try blocks and NoData on failure.
    ''' </summary>
    Private Sub leftarr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles leftarr.Click

        If lst2.Text = vbNullString Then
            NoData()
            Exit Sub
        End If
        Try
            If (bytflgIndex = 2) Then  ' for  Group 

                Dim id As String
                ' lst2 carries the same value member as lst1 in each mode, so SelectedValue is the
                ' GID here.
                id = lst2.SelectedValue.ToString()
                If rec1.State = ObjectStateEnum.adStateClosed Then
                Else
                    rec1.Close()
                End If
                rec1 = New Recordset
                rec1.Open("select * from tbGroup where GID='" + SqlQuote(id) + "'", con, LockType.adLockOptimistic, CommandType.Text)
                rec1.Fields(5).Value = "0"
                rec1.Update()
                rec1.Close()
                rbutGroup_Click(sender, e)
            End If
        Catch
            NoData()
        End Try

        Try
            ' formula 
            If (bytflgIndex = 1) Then
                Dim id As String
                id = lst2.SelectedValue.ToString()
                If rec2.State = ObjectStateEnum.adStateClosed Then
                Else
                    rec2.Close()
                End If
                rec2 = New Recordset
                rec2.Open("select * from tbMain where ID='" + SqlQuote(id) + "'", con, LockType.adLockOptimistic, CommandType.Text)
                rec2.Fields(49).Value = "0"
                rec2.Update()
                rec2.Close()
                cbProperty1_SelectedIndexChanged(sender, e)
            End If
        Catch
            NoData()
        End Try

        Try

            If bytflgIndex = 3 Then  '  for Property
                Dim id3 As String
                id3 = lst2.SelectedValue.ToString()
                If rec3.State = ObjectStateEnum.adStateClosed Then
                Else
                    rec3.Close()
                End If
                rec3 = New Recordset
                rec3.Open("select * from tbProperty where PropID='" + SqlQuote(id3) + "'", con, LockType.adLockOptimistic, CommandType.Text)
                rec3.Fields(2).Value = "0"
                rec3.Update()
                rec3.Close()
                rButProperty_Click(sender, e)
            End If
        Catch ex As Exception
            NoData()
        End Try

        Try
            If (bytflgIndex = 0) Then  ' Unit
                ' As in rightarr_Click, the unit is found by its encrypted shown name, then by the
                ' row whose column 3 matches SID(option_propid).
                Dim unitText As String = lst2.Text
                str_passwd = "dbwinck"
                If rec4.State = ObjectStateEnum.adStateClosed Then
                Else
                    rec4.Close()
                End If
                rec4 = New Recordset
                rec4.Open("select * from tbUnits where UName='" + SqlQuote(EncryptText(unitText, str_passwd)) + "'", con, LockType.adLockOptimistic, CommandType.Text)
                While Not rec4.EOF AndAlso rec4.Fields(3).Value <> SID(option_propid)
                    rec4.MoveNext()
                End While
                ' Column 4 is the DF flag; "0" returns the unit to lst1.
                rec4.Fields(4).Value = "0"
                rec4.Update()
                rec4.Close()
                cbProperty1_SelectedIndexChanged(sender, e)

            End If
        Catch
            NoData()
        End Try

    End Sub
    ''' <summary>
    ''' Mirror of rightdblarr_Click: every row in scope for the mode gets "0", emptying lst2 into
    ''' lst1, with one Update per row.
    ''' </summary>
    Private Sub leftdblarr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles leftdblarr.Click

        lst1.Focus()
        ' A blank lst2 means nothing is on the right to move back.
        If lst2.Text = vbNullString Then
            NoData()
            Exit Sub
        End If
        Try

            If (bytflgIndex = 2) Then
                If rec1.State = ObjectStateEnum.adStateClosed Then
                Else
                    rec1.Close()
                End If
                rec1 = New Recordset
                rec1.Open("select * from tbGroup", con, LockType.adLockOptimistic, CommandType.Text)
                While rec1.EOF = False

                    rec1.Fields(5).Value = "0"
                    rec1.Update()
                    rec1.MoveNext()

                End While

                rec1.Close()
                rbutGroup_Click(sender, e)
            End If
        Catch
            NoData()
        End Try

        Try

            If (bytflgIndex = 1) Then

                Dim id As String
                id = CType(cbProperty1.SelectedValue, String)
                If rec2.State = ObjectStateEnum.adStateClosed Then
                Else
                    rec2.Close()
                End If
                rec2 = New Recordset
                ' Same scope as the double-right formula move: all tbMain rows whose GID is SID of
                ' the combo's group.
                rec2.Open("select * from tbMain where GID = '" + SqlQuote(SID(id)) + "'", con, LockType.adLockOptimistic, CommandType.Text)
                While rec2.EOF = False

                    rec2.Fields(49).Value = "0"
                    rec2.Update()
                    rec2.MoveNext()

                End While
                rec2.Close()
                cbProperty1_SelectedIndexChanged(sender, e)
            End If
        Catch
            NoData()
        End Try


        Try

            If bytflgIndex = 3 Then
                If rec3.State = ObjectStateEnum.adStateClosed Then
                Else
                    rec3.Close()
                End If
                rec3 = New Recordset
                rec3.Open("select * from tbProperty ", con, LockType.adLockOptimistic, CommandType.Text)
                While rec3.EOF = False

                    rec3.Fields(2).Value = "0"
                    rec3.Update()
                    rec3.MoveNext()

                End While
                rec3.Close()
                rButProperty_Click(sender, e)

            End If
        Catch ex As Exception
            NoData()
        End Try

        Try

            If bytflgIndex = 0 Then

                Dim id4 As String
                id4 = option_propid
                Me.lst1.Focus()
                If rec4.State = ObjectStateEnum.adStateClosed Then
                Else
                    rec4.Close()
                End If
                rec4 = New Recordset
                ' The scope is every unit of the property in option_propid.
                rec4.Open("select * from tbUnits where PropID= '" + SqlQuote(SID(id4)) + "'", con, LockType.adLockOptimistic, CommandType.Text)
                While (rec4.EOF = False)

                    rec4.Fields(4).Value = "0"
                    rec4.Update()

                    rec4.MoveNext()
                End While

                rec4.Close()
                cbProperty1_SelectedIndexChanged(sender, e)
            End If

        Catch
            NoData()
        End Try

    End Sub
    Private Sub lst1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst1.Click
        controll = 0
    End Sub

    Private Sub lst2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst2.Click
        controll = 1
    End Sub


    Private Sub frmoption_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub
    ''' <summary>
    ''' Group mode: both lists come from tbGroup, split on GrpDF, with GrpName shown and GID as the
    ''' value. The combo is hidden because groups are not filtered by a parent. This handler is also
    ''' called after each group move to refresh the lists.
    ''' </summary>
    Private Sub rbutGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbutGroup.Click
        Me.cbProperty1.Visible = False
        bytflgIndex = 2
        Dim adp As AdoceDataAdapter = New AdoceDataAdapter("select * from tbGroup where GrpDF='0'order by GrpName asc", con1)
        Dim ds As DataSet = New DataSet("tbl_Category")
        adp.Fill(ds, "tbl_Category")
        Me.lst1.DataSource = ds.Tables("tbl_Category")
        Me.lst1.DisplayMember = "GrpName"
        Me.lst1.ValueMember = "GID".ToString()

        Dim adp1 As AdoceDataAdapter = New AdoceDataAdapter("select * from tbGroup where GrpDF='1'order by GrpName asc", con1)
        Dim ds1 As DataSet = New DataSet("tbl_Category")
        adp1.Fill(ds1, "tbl_Category")
        Me.lst2.DataSource = ds1.Tables("tbl_Category")
        Me.lst2.DisplayMember = "GrpName"
        Me.lst2.ValueMember = "GID".ToString()

    End Sub
    ''' <summary>
    ''' Formula mode: the combo is filled with every group, whatever its GrpDF. The lists are then
    ''' filled by cbProperty1_SelectedIndexChanged for the group chosen there.
    ''' </summary>
    Private Sub rbutFormula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbutFormula.Click
        bytflgIndex = 1   ' for Formula Button value

        Me.cbProperty1.Visible = True
        MsgBox("Select a Group from the list Below", , "EngCalc- Northwind Software")
        Dim adp As AdoceDataAdapter = New AdoceDataAdapter("select * from tbGroup order by GrpName asc", con1)
        Dim ds As DataSet = New DataSet("tbl_Category")
        adp.Fill(ds, "tbl_Category")
        Me.cbProperty1.DataSource = ds.Tables("tbl_Category")
        Me.cbProperty1.DisplayMember = "GrpName"
        Me.cbProperty1.ValueMember = "GID".ToString()

    End Sub
    ''' <summary>
    ''' Property mode: the lists come from tbProperty, split on DF, shown by TypeName with PropId as
    ''' the value. This handler is called again after each property move.
    ''' </summary>
    Private Sub rButProperty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rButProperty.Click
        Me.cbProperty1.Visible = False
        bytflgIndex = 3   ' for property button value
        Dim adp As AdoceDataAdapter = New AdoceDataAdapter("Select * From tbProperty where DF='0'order by TypeName asc", con1)
        Dim ds As DataSet = New DataSet("tbl_Category")
        adp.Fill(ds, "tbl_Category")
        Me.lst1.DataSource = ds.Tables("tbl_Category")
        Me.lst1.DisplayMember = "TypeName"
        Me.lst1.ValueMember = "PropId".ToString()

        Dim adp1 As AdoceDataAdapter = New AdoceDataAdapter("Select * From tbProperty where DF='1'order by TypeName asc", con1)
        Dim ds1 As DataSet = New DataSet("tbl_Category")
        adp1.Fill(ds1, "tbl_Category")
        Me.lst2.DataSource = ds1.Tables("tbl_Category")
        Me.lst2.DisplayMember = "TypeName"
        Me.lst2.ValueMember = "PropId".ToString()

    End Sub
    ''' <summary>
    ''' Unit mode: the combo gets every property with PropId as the value, and
    ''' cbProperty1_SelectedIndexChanged fills the unit lists for the chosen one.
    ''' </summary>
    Private Sub rbutUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbutUnit.Click
        bytflgIndex = 0    '  for Unit 
        Me.cbProperty1.Visible = True
        MsgBox("Select a Property from the list Below", , "EngCalc- Northwind Software")
        Dim adp As AdoceDataAdapter = New AdoceDataAdapter("Select * From tbProperty order by TypeName asc", con1)
        Dim ds As DataSet = New DataSet("tbl_Category")
        adp.Fill(ds, "tbl_Category")
        Me.cbProperty1.DataSource = ds.Tables("tbl_Category")
        Me.cbProperty1.DisplayMember = "TypeName"
        Me.cbProperty1.ValueMember = "PropId".ToString()

    End Sub

    ''' <summary>
    ''' lblDisplay is wider than either list in each layout, so it shows the full text of the
    ''' selected item; lst2 does the same below.
    ''' </summary>
    Private Sub lst1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst1.SelectedIndexChanged
        Me.lblDisplay.Text = lst1.Text
    End Sub

    Private Sub lst2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst2.SelectedIndexChanged
        Me.lblDisplay.Text = lst2.Text
    End Sub


End Class

' Adds either a new property with its base unit, or a new unit under an existing property, to the
' local database. The radio-button handlers change the label text and which inputs are shown.
' Choosing unit mode loads the property list, and picking a property fills the base-unit list with
' decrypted unit names. The save menu handler checks the inputs, encrypts unit names with the key
' held in passwd_unit, and writes matching rows to both the main and the user copies of the
' property and unit tables. Load and Resize choose one of three fixed layouts from the form size
' and screen orientation; Resize does nothing until Load sets bool_Intialize.
Imports InTheHand.AdoceNet
Imports InTheHand.Data.Adoce

Public Class frmNew

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' FitScreen runs after InitializeComponent because it receives the form only once its
        ' controls exist.
        FitScreen(Me)

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Stays False until frmNew_Load has finished, so Resize events raised during construction and
    ''' loading skip the layout code.
    ''' </summary>
    Dim bool_Intialize As Boolean
    ''' <summary>
    ''' Cleared by frmNew_Resize but never set True here, so each qualifying resize applies the
    ''' layout again.
    ''' </summary>
    Dim bool_LandScape As Boolean
    Dim bool_Potrait As Boolean
    ''' <summary>
    ''' The crop size used by Copy; frmNew_Load, Resize and the layout routines never assign these
    ''' two fields.
    ''' </summary>
    Dim int_Width As Integer
    Dim int_Height As Integer
    Dim bytCntrIndex1 As Byte
    Dim ii As Integer
    ''' <summary>
    ''' Shared ID for one save: the property row, its user copy and its base-unit rows all receive
    ''' the same value.
    ''' </summary>
    Dim strID As String
    Dim strformName As String
    Dim strPropID As String
    ''' <summary>
    ''' Group mode: only the name box and its label stay meaningful, so the unit, factor and
    ''' property inputs are hidden.
    ''' </summary>
    Private Sub rbutGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label5.Text = "Group Name"
        cbUnit.Visible = False
        Label1.Visible = False
        txtUnitValue.Visible = False
        cbProperty.Visible = False
    End Sub
    ''' <summary>
    ''' Property mode shows txtUnitValue relabelled as the base unit name, because a new property is
    ''' saved together with its first unit.
    ''' </summary>
    Private Sub rButProperty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rButProperty.CheckedChanged
        Label5.Text = "Property Name"
        cbUnit.Visible = False
        txtUnitValue.Visible = True
        Label1.Visible = True
        Label1.Text = "Base Unit"
        cbProperty.Visible = False
    End Sub
    ''' <summary>
    ''' Unit mode needs a property and a base unit to measure against, so both combo boxes are shown
    ''' and txtUnitValue becomes the conversion factor.
    ''' </summary>
    Private Sub rbutUnit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbutUnit.CheckedChanged
        Label5.Text = "Unit Name"
        cbUnit.Visible = True
        cbProperty.Visible = True
        txtUnitValue.Visible = True
        Label5.Visible = True
        Label1.Visible = True
        Label1.Text = "Factor"
        cbUnit.Text = "Select Base Unit"
        ' Reads through con1 into a DataSet, while the unit lookups and saves use Recordsets on
        ' con.
        Dim Adapter1 As New AdoceDataAdapter("select * from tbProperty ", con1)
        Dim Ds1 As New DataSet("tbl_Category")
        Adapter1.Fill(Ds1, "tbl_Category")
        cbProperty.DataSource = Ds1.Tables("tbl_Category")
        ' The list shows TypeName, and SelectedValue gives the PropId that
        ' cbProperty_SelectedIndexChanged and the save code pass to SID.
        cbProperty.DisplayMember = "TypeName"
        cbProperty.ValueMember = "PropId".ToString
    End Sub

    Dim dblUnitVal As Double
    Dim passwd_unit As String
    ''' <summary>
    ''' Rebuilds the base-unit list for the chosen property and keeps its ID in cbProp_newid, which
    ''' the duplicate and base-unit lookups in MenuItem1_Click later filter on.
    ''' </summary>
    Private Sub cbProperty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbProperty.SelectedIndexChanged
        passwd_unit = "dbwinck"
        Dim cbProp1 As String
        cbProp1 = cbProperty.SelectedValue.ToString
        cbProp_newid = SID(cbProp1)
        ' State 0 means closed; rec1 is shared with the save handler, so it is closed first if
        ' left open, since Open cannot run on an open Recordset.
        If rec1.State = 0 Then
        Else
            rec1.Close()
        End If
        Dim Myarraylist1 As ArrayList
        Dim encip1 As String
        Myarraylist1 = New ArrayList()
        ' UName holds encrypted text, so the descending order follows the ciphertext rather than
        ' the readable names.
        rec1.Open("select * from tbUnits  where PropID='" & SID(cbProp1) & "'" & "order by UName desc", con)
        While Not rec1.EOF
            encip1 = CStr(rec1.Fields(1).Value)
            ' Field 1 is the encrypted unit name; each row is decrypted with the same key used by
            ' EncryptText on save, so the list shows plain names.
            Myarraylist1.Add(DecryptText(encip1, passwd_unit))
            rec1.MoveNext()
        End While
        ' Binding a list of strings makes cbUnit.Text the plain unit name, which the save handler
        ' re-encrypts to find the matching row.
        cbUnit.DataSource = Myarraylist1
        rec1.Close()
    End Sub 'Populates the Unit box 
    Public Sub Loadcontrols()
        Try
            ' A square screen (equal width and height) matches neither branch and leaves the
            ' designer layout unchanged; any exception is swallowed.
            If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                LandScape()
            ElseIf System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width < System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
                Potrait()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Layout for a 240-pixel-wide portrait screen with the controls stacked top to bottom; Panel1
    ''' is a 2-pixel rule under the radio buttons, placed to span past both edges.
    ''' </summary>
    Public Sub Potrait()
        rButProperty.Location = New Point(36, 2)
        rButProperty.Size = New Size(66, 20)
        rbutUnit.Location = New Point(142, 2)
        rbutUnit.Size = New Size(42, 20)
        Panel1.Location = New Point(-14, 24)
        Panel1.Size = New Size(268, 2)

        cbProperty.Location = New Point(0, 30)
        cbProperty.Size = New Size(240, 22)

        Label5.Location = New Point(2, 56)
        Label5.Size = New Size(236, 20)

        txtValue.Location = New Point(0, 80)
        txtValue.Size = New Size(240, 32)

        Label1.Location = New Point(2, 120)
        Label1.Size = New Size(56, 20)

        txtUnitValue.Location = New Point(62, 118)
        txtUnitValue.Size = New Size(178, 22)

        cbUnit.Location = New Point(0, 148)
        cbUnit.Size = New Size(240, 22)
    End Sub
    ''' <summary>
    ''' Layout for a 320-pixel-wide landscape screen; cbUnit sits directly under cbProperty, above
    ''' the name and factor fields.
    ''' </summary>
    Public Sub LandScape()
        rButProperty.Location = New Point(50, 2)
        rButProperty.Size = New Size(66, 18)

        rbutUnit.Location = New Point(212, 2)
        rbutUnit.Size = New Size(42, 18)

        Panel1.Location = New Point(0, 22)
        Panel1.Size = New Size(320, 2)

        cbProperty.Location = New Point(2, 26)
        cbProperty.Size = New Size(308, 22)

        Label5.Location = New Point(4, 80)
        Label5.Size = New Size(308, 20)

        txtValue.Location = New Point(2, 102)
        txtValue.Size = New Size(308, 32)

        Label1.Location = New Point(4, 142)
        Label1.Size = New Size(84, 20)

        txtUnitValue.Location = New Point(94, 140)
        txtUnitValue.Size = New Size(216, 22)

        cbUnit.Location = New Point(2, 52)
        cbUnit.Size = New Size(308, 22)
    End Sub
    ''' <summary>
    ''' Layout for square or near-square 240-pixel screens, chosen by frmNew_Load when Device_Type
    ''' is 2.
    ''' </summary>
    Public Sub Loadcontrols_Square()
        rButProperty.Location = New Point(42, 2)
        rButProperty.Size = New Size(66, 18)

        rbutUnit.Location = New Point(146, 2)
        rbutUnit.Size = New Size(42, 18)

        cbProperty.Location = New Point(2, 26)
        cbProperty.Size = New Size(228, 22)

        Label5.Location = New Point(2, 50)
        Label5.Size = New Size(228, 20)

        txtValue.Location = New Point(2, 72)
        txtValue.Size = New Size(228, 32)

        Label1.Location = New Point(2, 110)
        Label1.Size = New Size(84, 20)

        txtUnitValue.Location = New Point(92, 108)
        txtUnitValue.Size = New Size(138, 22)

        cbUnit.Location = New Point(2, 134)
        cbUnit.Size = New Size(228, 22)

        Panel1.Location = New Point(0, 22)
        Panel1.Size = New Size(240, 2)
    End Sub
    Private Sub frmNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' And binds tighter than Or, so each size is tested as a height-and-width pair; for
            ' example a 188 by 320 form gives Device_Type 1 and a layout chosen by screen
            ' orientation.
            If Me.Height = 268 And Me.Width = 240 Or Me.Height = 188 And Me.Width = 320 Or Me.Height = 214 And Me.Width = 320 Then
                Me.WindowState = FormWindowState.Normal
                Device_Type = 1
                Loadcontrols()
            ElseIf Me.Height = 240 And Me.Width = 240 Or Me.Height = 240 And Me.Width = 188 Or Me.Height = 188 And Me.Width = 240 Or Me.Height = 214 And Me.Width = 240 Or Me.Height = 240 And Me.Width = 214 Then
                Me.WindowState = FormWindowState.Maximized
                Device_Type = 2
                Loadcontrols_Square()
            End If
        Catch ex As Exception
        End Try

        strformName = "d"
        rButProperty.Checked = True
        ' Called directly because setting Checked does not raise CheckedChanged when the button is
        ' already checked, and the labels must show property mode on every load.
        rButProperty_CheckedChanged(sender, e)
        ' Set last so that Resize events caused by the WindowState change above are ignored.
        bool_Intialize = True
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        passwd_unit = "dbwinck"
        If rButProperty.Checked = True Then
            ' Property mode rejects a blank or purely numeric base unit name, since this box holds
            ' a unit name here, not a factor.
            If Len(Trim(txtUnitValue.Text)) = 0 Or IsNumeric(txtUnitValue.Text) Then
                MsgBox("Invalid Base Unit", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
                txtUnitValue.Focus()
                Exit Sub
            End If
            If Len(Trim(txtValue.Text)) = 0 Or IsNumeric(txtValue.Text) Then
                MsgBox("Invalid Property Name", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
                txtValue.Focus()
                Exit Sub
            End If
            Dim NewProperty As String
            NewProperty = txtValue.Text
            Try
                rec3 = New Recordset()
                ' If no row matches, or the lookup raises an error, the Catch swallows it and the
                ' save goes on; an exact TypeName match stops the save.
                rec3.Open("select * from tbProperty where TypeName ='" & Replace(NewProperty, "'", "''") & "'", con)
                If rec3.Fields(1).Value = Trim(txtValue.Text) Then
                    MsgBox("Property already exsists", MsgBoxStyle.Exclamation, "EngCalc- CYVELOR Tech")
                    txtValue.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
            ' Each part is offset by 10 so it always has two digits and the ID always has eight;
            ' for day 5 at 14:07:30 it gives "15" & "17" & "24" & "40" = "15172440".
            strID = CStr(DateAndTime.Day(Today) + 10) & CStr(Minute(Now) + 10) & CStr(Hour(Now) + 10) & CStr(Second(Now) + 10)
            rec1 = New Recordset()
            ' The same row goes to tbProperty and tbUserProperty, fields being ID, name and a "0"
            ' flag.
            rec1.Open("Select * from tbProperty", con, LockType.adLockOptimistic, System.Data.CommandType.Text)
            rec1.AddNew()
            rec1.Fields(0).Value = strID
            rec1.Fields(1).Value = txtValue.Text
            rec1.Fields(2).Value = "0"
            rec1.Update()
            rec2 = New Recordset()
            rec2.Open("Select * from tbUserProperty", con, LockType.adLockOptimistic, System.Data.CommandType.Text)
            rec2.AddNew()
            rec2.Fields(0).Value = strID
            rec2.Fields(1).Value = txtValue.Text
            rec2.Fields(2).Value = "0"
            rec2.Update()

            Dim encUnit As String
            Dim encValue As String
            encValue = txtUnitValue.Text
            ' Only the unit name is encrypted; the property name is stored as typed.
            encUnit = EncryptText(encValue, passwd_unit)
            rec4 = New Recordset()
            rec4.Open("Select * from tbUnits", con, LockType.adLockOptimistic, System.Data.CommandType.Text)

            rec4.AddNew()
            rec4.Fields(0).Value = strID
            rec4.Fields(1).Value = encUnit
            rec4.Fields(4).Value = "0"
            ' Field 3 links the unit to its property through the shared strID, and field 2 stores
            ' factor 1 because this unit is the base that later units are scaled against.
            rec4.Fields(3).Value = strID
            rec4.Fields(2).Value = 1

            rec4.Update()
            rec5 = New Recordset()
            rec5.Open("Select * from tbUserUnits", con, LockType.adLockOptimistic, System.Data.CommandType.Text)

            rec5.AddNew()
            rec5.Fields(0).Value = strID
            rec5.Fields(1).Value = encUnit
            rec5.Fields(4).Value = "0"
            rec5.Fields(3).Value = strID
            rec5.Fields(2).Value = 1

            rec5.Update()
            rec1.Close()
            rec2.Close()
            rec3.Close()
            rec4.Close()
            rec5.Close()
            txtValue.Text = ""
            txtUnitValue.Text = ""
            cbProperty.Text = ""
            cbUnit.Text = ""
        End If

        If rbutUnit.Checked = True Then
            ' Unit mode reverses the property-mode check: the factor must be numeric, because CDbl
            ' converts it below.
            If Len(Trim(txtUnitValue.Text)) = 0 Or IsNumeric(txtUnitValue.Text) = False Then
                MsgBox("Invalid Base Unit", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
                txtUnitValue.Focus()
                Exit Sub
            End If

            If Len(Trim(txtValue.Text)) = 0 Or IsNumeric(txtValue.Text) Then
                MsgBox("Invalid Unit Name", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
                txtValue.Focus()
                Exit Sub
            End If

            Dim encUnit, encValue As String
            encValue = txtValue.Text
            encUnit = EncryptText(encValue, passwd_unit)

            Try
                rec3 = New Recordset()
                ' Compares ciphertext, so a duplicate is found only when EncryptText returns the
                ' same text for the same name and key; a failed lookup is swallowed as above.
                rec3.Open("select * from tbUnits where UName ='" & Replace(encUnit, "'", "''") & "'and PropID ='" & Replace(cbProp_newid, "'", "''") & "'", con)
                If rec3.Fields(1).Value = encUnit Then
                    MsgBox("Unit already exsists", MsgBoxStyle.Exclamation, "EngCalc- CYVELOR Tech")
                    txtValue.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
            End Try

            rec1 = New Recordset()
            rec1.Open("Select * from tbUnits", con, LockType.adLockOptimistic, System.Data.CommandType.Text)
            rec1.AddNew()
            strID = CStr(DateAndTime.Day(Today) + 10) & CStr(Minute(Now) + 10) & CStr(Hour(Now) + 10) & CStr(Second(Now) + 10)
            rec1.Fields(0).Value = strID
            rec1.Fields(1).Value = encUnit
            rec1.Fields(4).Value = "0"
            ' Field 3 is the owning property's ID, taken from the current selection rather than
            ' cbProp_newid.
            rec1.Fields(3).Value = SID(cbProperty.SelectedValue.ToString)
            ' The base unit box must hold a unit picked from its list, not a blank, a number or
            ' the "Select Base Unit" prompt.
            If Len(Trim(cbUnit.Text)) = 0 Or IsNumeric(cbUnit.Text) Or cbUnit.SelectedIndex < 0 Then
                MsgBox("Select a Property from the list Below", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
                txtUnitValue.Focus()
                Exit Sub
            End If

            Dim encUBU As String 'Encrypted CBUnit value 
            Dim bu As String
            bu = cbUnit.Text
            encUBU = EncryptText(bu, passwd_unit)

            rec2 = New Recordset()
            ' The base unit is located by its encrypted name within the selected property, so its
            ' stored factor can be read.
            rec2.Open("select * from tbUnits where UName ='" & Replace(encUBU, "'", "''") & "'and PropID ='" & Replace(cbProp_newid, "'", "''") & "'", con, LockType.adLockOptimistic, System.Data.CommandType.Text)
            ' A name typed into the box that no unit of the property has finds no row.
            If rec2.EOF Then
                MsgBox("Select a Property from the list Below", MsgBoxStyle.Critical, "EngCalc- CYVELOR Tech")
                Exit Sub
            End If

            Dim dblBaseUnit1 As String
            ' Field 2 holds the chosen unit's factor as text, which the expression parser
            ' evaluates, so a stored expression is evaluated rather than just converted.
            dblBaseUnit1 = CStr(rec2.Fields(2).Value)
            ' The new unit's factor is stored relative to the property's base: the entered factor
            ' (new units in one chosen unit) times the chosen unit's stored factor, an expression.
            ' For example, entering 0.5 against a unit stored as 1000 gives 500.
            dblUnitVal = CDbl(txtUnitValue.Text) * (New clsExpressionParser).ParseExpression(dblBaseUnit1, DegRadMode.Radian)
            rec1.Fields(2).Value = CStr(dblUnitVal)
            rec1.Update()


            rec4 = New Recordset()
            ' The user table receives the same ID, encrypted name, property link and computed
            ' factor as the tbUnits row.
            rec4.Open("Select * from tbUserUnits", con, LockType.adLockOptimistic, System.Data.CommandType.Text)

            rec4.AddNew()
            rec4.Fields(0).Value = strID
            rec4.Fields(1).Value = encUnit
            rec4.Fields(4).Value = "0"
            rec4.Fields(3).Value = SID(cbProperty.SelectedValue.ToString)
            rec4.Fields(2).Value = CStr(dblUnitVal)
            rec4.Update()

            cbProperty.Text = "Select a Property"
            txtUnitValue.Text = ""
            txtValue.Text = ""
            cbUnit.Text = "Select Base Unit"
            rec1.Close()
            rec2.Close()
            rec3.Close()
            rec4.Close()

        End If
        ' Runs after either branch, so every save ends with all four inputs blank, replacing the
        ' prompts set in the unit branch.
        txtValue.Text = ""
        txtUnitValue.Text = ""
        cbProperty.Text = ""
        cbUnit.Text = ""
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if wired elsewhere; it shows the same prompt the save
    ''' handler uses for a missing base unit.
    ''' </summary>
    Private Sub rbutUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("Select a Property from the list Below", MsgBoxStyle.Exclamation, "EngCalc- CYVELOR Tech")
    End Sub

    Private Sub frmNew_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub

    Private Sub MenuItem2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' The Help menu item passes straight to hlp.Help.
        hlp.Help()
    End Sub

    ''' <summary>
    ''' Re-applies a layout after orientation changes, but only for the 268 by 240 and 188 by 320
    ''' form sizes.
    ''' </summary>
    Private Sub frmNew_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            If bool_Intialize = False Then Exit Sub

            If Me.Height = 268 And Me.Width = 240 Or Me.Height = 188 And Me.Width = 320 Then
                If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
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
                ' For Device_Type 3 only the orientation flags are cleared; no layout routine is
                ' called.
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
    ''' Crops an int_Width by int_Height region starting at (Top_X, Top_Y) of srcBitmap into a new
    ''' bitmap at its origin; on any exception the function falls through and returns Nothing.
    ''' </summary>
    Public Function Copy(ByVal srcBitmap As Bitmap, ByVal Top_X As Integer, ByVal Top_Y As Integer) As Bitmap
        Try
            Dim Section As New Rectangle(Top_X, Top_Y, int_Width, int_Height)
            Dim bm As New Bitmap(int_Width, int_Height)
            Dim g As Graphics = Graphics.FromImage(bm)
            g.DrawImage(srcBitmap, 0, 0, Section, GraphicsUnit.Pixel)
            Return bm
        Catch ex As Exception
        End Try
    End Function
End Class

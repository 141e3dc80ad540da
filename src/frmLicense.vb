Imports System.Net

Public Class frmLicense
    ''' <summary>
    ''' Set to True at the end of the first layout pass in frmLicense_Load; until then
    ''' frmLicense_Resize returns at once, so resizes during construction do not apply a layout.
    ''' </summary>
    Private bool_Intialize As Boolean
    Private bool_LandScape As Boolean
    Private bool_Potrait As Boolean
    Private i As Integer
    ''' <summary>
    ''' Serial read from the registry; frmLicense_Load and cmdKey_Click each read it again and
    ''' rewrite it before use.
    ''' </summary>
    Dim strserial As String
    ''' <summary>
    ''' Filled only in frmLicense_Load from the device owner registry values; cmdKey_Click uses it
    ''' as one of the accepted key sources, so an unloaded form compares against an empty owner.
    ''' </summary>
    Dim OwnerName As String
    Dim m As System.Reflection.MethodInfo
    Dim strreturnVal, StrCnt As String
    Dim result As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Runs after InitializeComponent so that the controls it receives already exist.
        FitScreen(Me)

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub cmdKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey.Click
        Dim strstring, strstr As String
        Try

            ' Reads the stored serial again rather than using the field, so the key matches what
            ' the registry holds at click time.
            registry.GetStringValue("CYVELORTech", "CGEPSerial20", strserial)

            If strserial <> "" Then
                strserial = Return_String(strserial)
            End If

            ' Replaces the third- and second-last characters with "74", the same rewrite
            ' frmLicense_Load applies before showing the serial. The key is therefore derived from
            ' exactly the text the user sees. Example: "ABCD5012" becomes "ABCD7412". A serial
            ' shorter than four characters makes Mid fail, and the empty Catch ends the click
            ' silently.
            strserial = Mid(strserial, 1, Len(strserial) - 4) + "74" + Mid(strserial, Len(strserial) - 1, 2)

            ' Builds the expected key one serial position at a time. Positions 3 and 6 always add
            ' a fixed literal whatever the serial holds there. Every other position adds keyser's
            ' text for its digit, and a non-digit adds nothing.
            For i = 1 To Len(strserial)
                If i = 3 Then
                    strstr = strstr & "i4gR"
                ElseIf i = 6 Then
                    strstr = strstr & "DdgR"
                Else : strstring = Mid(strserial, i, 1)
                    strstr = strstr & keyser(strstring)
                End If
            Next

            ' Three keys are accepted: the serial-derived one, or Key_gen of the host name or of
            ' the owner name, each with "2074" appended. The serial-derived candidate is the tail
            ' of strstr starting at position Len(strstr) - Len(strserial), which is the last
            ' Len(strserial) + 1 characters. Example: a 20-character strstr and an 8-character
            ' serial give characters 12 through 20.
            If Trim(txtKey.Text) = Mid(strstr, Len(strstr) - Len(strserial), Len(strstr)) Or Trim(txtKey.Text) = Key_gen(Dns.GetHostName() + "2074") Or Trim(txtKey.Text) = Key_gen(OwnerName + "2074") Then
                ' Replaces the numeric use count with this marker. frmLicense_Load then takes its
                ' registered branch instead of counting uses.
                result = registry.SetValueString("CYVELORTech", "CGEPCnt20", "C0DElNSTALED")

                registry.GetStringValue("CYVELORTech", "CGEPSerial20", strserial)
                If strserial <> "" Then
                    strserial = Return_String(strserial)
                End If
                ' Writes "99" into the same two positions that were "74" above. frmLicense_Load
                ' shows "Registered Version" only when the count holds the marker and these two
                ' characters read 99.
                strserial = Mid(strserial, 1, Len(strserial) - 4) + "99" + Mid(strserial, Len(strserial) - 1, 2)
                result = registry.SetValueString("CYVELORTech", "CGEPSerial20", strserial)

                ' Records the host name only when the host-based key was the one that matched.
                If Trim(txtKey.Text) = Key_gen(Dns.GetHostName() + "2074") Then
                    result = registry.CreateValueString("CYVELORTech", "CGEPEngOwner", Dns.GetHostName())
                End If
                ' Main form is created once and reused, and is brought to the front after this
                ' form is sent back.
                App_State = 2
                If main1 Is Nothing Then
                    main1 = New frmMain
                End If
                Me.SendToBack()
                main1.Show()
                main1.BringToFront()
            Else
                MsgBox("Invalid Key. Please try again.", MsgBoxStyle.Exclamation, "EngCalc - CYVELOR Tech")
                txtKey.Text = ""
            End If

        Catch
        End Try
    End Sub

    Private Sub cmdPcsh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPcsh.Click
        MsgBox("Thank you for evaluating 'EngCalc'.Please refer the Readme or Userguide for purchasing instructions.", MsgBoxStyle.Information, "EngCalc - CYVELOR Technologies")
    End Sub

    ''' <summary>
    ''' Maps one digit character to a fixed fragment. For any other input, including an empty
    ''' string, no branch assigns a value, so the function returns Nothing and the caller appends
    ''' nothing.
    ''' </summary>
    Public Function keyser(ByVal a As String) As String
        If a = "0" Then
            keyser = "T"
        ElseIf a = "1" Then
            keyser = "S"
        ElseIf a = "2" Then
            keyser = "i045"
        ElseIf a = "3" Then
            keyser = "Yt1"
        ElseIf a = "4" Then
            keyser = "Ls1"
        ElseIf a = "5" Then
            keyser = "7d"
        ElseIf a = "6" Then
            keyser = "L90p1"
        ElseIf a = "7" Then
            keyser = "3"
        ElseIf a = "8" Then
            keyser = "x8rd"
        ElseIf a = "9" Then
            keyser = "R"
        End If
    End Function

    ''' <summary>
    ''' Chooses the layout from the primary screen's orientation. A square screen matches neither
    ''' test, and the controls keep their current positions.
    ''' </summary>
    Public Sub Loadcontrols()
        Try
            If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then
                Call LandScape()
            ElseIf Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height Then
                Call Potrait()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Portrait layout shows the four separator panels and stacks the serial and key rows with
    ''' their labels down a 240-pixel-wide column.
    ''' </summary>
    Public Sub Potrait()
        Panel1.Visible = True
        Panel2.Visible = True
        Panel3.Visible = True
        Panel4.Visible = True

        cmdPcsh.Location = New Point(100, 14)
        cmdPcsh.Size = New System.Drawing.Size(128, 20)

        lblEvalMessage.Location = New System.Drawing.Point(0, 82)
        lblEvalMessage.Size = New System.Drawing.Size(240, 24)

        Panel1.Location = New System.Drawing.Point(0, 106)
        Panel1.Size = New System.Drawing.Size(246, 2)

        Label2.Location = New System.Drawing.Point(0, 114)
        Label2.Size = New System.Drawing.Size(50, 20)

        txtserial.Location = New System.Drawing.Point(58, 112)
        txtserial.Size = New System.Drawing.Size(182, 22)


        Panel2.Location = New System.Drawing.Point(0, 138)
        Panel2.Size = New System.Drawing.Size(246, 2)

        Label3.Location = New System.Drawing.Point(0, 146)
        Label3.Size = New System.Drawing.Size(50, 20)

        txtKey.Location = New System.Drawing.Point(58, 144)
        txtKey.Size = New System.Drawing.Size(182, 22)

        cmdKey.Location = New System.Drawing.Point(0, 170)
        cmdKey.Size = New System.Drawing.Size(240, 20)

        Label5.Location = New System.Drawing.Point(0, 196)
        Label5.Size = New System.Drawing.Size(240, 30)

        Panel3.Location = New System.Drawing.Point(0, 56)
        Panel3.Size = New System.Drawing.Size(246, 2)

        Panel4.Location = New System.Drawing.Point(0, 78)
        Panel4.Size = New System.Drawing.Size(246, 2)

        Panel5.Location = New System.Drawing.Point(-10, 58)
        Panel5.Size = New System.Drawing.Size(252, 20)
        Label1.Location = New System.Drawing.Point(0, 2)
        Label1.Size = New System.Drawing.Size(252, 18)

        PictureBox1.Location = New System.Drawing.Point(14, 0)
        PictureBox1.Size = New System.Drawing.Size(60, 52)

    End Sub

    ''' <summary>
    ''' Landscape layout hides the separator panels and widens the rows to about 312 pixels, with
    ''' labels at the left and text boxes at x=86.
    ''' </summary>
    Public Sub LandScape()
        Panel1.Visible = False
        Panel2.Visible = False
        Panel3.Visible = False
        Panel4.Visible = False

        cmdPcsh.Location = New Point(100, 14)
        cmdPcsh.Size = New System.Drawing.Size(128, 20)

        lblEvalMessage.Location = New System.Drawing.Point(-2, 76)
        lblEvalMessage.Size = New System.Drawing.Size(314, 20)

        Label2.Location = New System.Drawing.Point(2, 100)
        Label2.Size = New System.Drawing.Size(80, 20)

        txtserial.Location = New System.Drawing.Point(86, 98)
        txtserial.Size = New System.Drawing.Size(226, 22)

        Label3.Location = New System.Drawing.Point(2, 122)
        Label3.Size = New System.Drawing.Size(80, 20)

        txtKey.Location = New System.Drawing.Point(86, 122)
        txtKey.Size = New System.Drawing.Size(226, 22)

        cmdKey.Location = New System.Drawing.Point(0, 146)
        cmdKey.Size = New System.Drawing.Size(312, 20)

        Label5.Location = New System.Drawing.Point(0, 168)
        Label5.Size = New System.Drawing.Size(312, 18)

        Panel5.Location = New System.Drawing.Point(-4, 54)
        Panel5.Size = New System.Drawing.Size(316, 20)
        Label1.Location = New System.Drawing.Point(0, 2)
        Label1.Size = New System.Drawing.Size(316, 20)

        PictureBox1.Location = New System.Drawing.Point(14, 0)
        PictureBox1.Size = New System.Drawing.Size(60, 52)

    End Sub

    ''' <summary>
    ''' Square-screen layout hides the separator panels like landscape, but uses narrower labels and
    ''' a 230-pixel width.
    ''' </summary>
    Public Sub Loadcontrols_Square()

        Panel1.Visible = False
        Panel2.Visible = False
        Panel3.Visible = False
        Panel4.Visible = False

        cmdPcsh.Location = New Point(92, 14)
        cmdPcsh.Size = New System.Drawing.Size(128, 20)

        lblEvalMessage.Location = New System.Drawing.Point(2, 74)
        lblEvalMessage.Size = New System.Drawing.Size(228, 24)

        Label2.Location = New System.Drawing.Point(2, 100)
        Label2.Size = New System.Drawing.Size(46, 20)

        txtserial.Location = New System.Drawing.Point(48, 98)
        txtserial.Size = New System.Drawing.Size(182, 22)

        Label3.Location = New System.Drawing.Point(2, 122)
        Label3.Size = New System.Drawing.Size(46, 20)

        txtKey.Location = New System.Drawing.Point(48, 121)
        txtKey.Size = New System.Drawing.Size(182, 22)

        cmdKey.Location = New System.Drawing.Point(-2, 144)
        cmdKey.Size = New System.Drawing.Size(232, 20)
        Label5.Location = New System.Drawing.Point(0, 164)
        Label5.Size = New System.Drawing.Size(230, 22)

        Panel5.Location = New System.Drawing.Point(0, 52)
        Panel5.Size = New System.Drawing.Size(230, 20)
        Label1.Location = New System.Drawing.Point(-12, 2)
        Label1.Size = New System.Drawing.Size(252, 18)

        PictureBox1.Location = New System.Drawing.Point(14, 0)
        PictureBox1.Size = New System.Drawing.Size(60, 52)


    End Sub

    Private Sub frmLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only these exact form sizes select a layout. Any other size leaves Device_Type and
            ' the designer layout unchanged.
            If (Me.Height = 268 And Me.Width = 240) Or (Me.Height = 188 And Me.Width = 320) Or (Me.Height = 214 And Me.Width = 320) Then
                Me.WindowState = FormWindowState.Normal
                Device_Type = 1
                Call Loadcontrols()
            ElseIf (Me.Height = 240 And Me.Width = 240) Or (Me.Height = 240 And Me.Width = 188) Or (Me.Height = 188 And Me.Width = 240) Or (Me.Height = 214 And Me.Width = 240) Or (Me.Height = 240 And Me.Width = 214) Then
                Me.WindowState = FormWindowState.Maximized
                Device_Type = 2
                Call Loadcontrols_Square()
            End If
        Catch
        End Try
        ' Set even when no layout was chosen or a layout step threw, so later resizes are still
        ' handled.
        bool_Intialize = True

        Try

            Dim strcount As String

            cmdKey.Focus()

            registry.GetStringValue("CYVELORTech", "CGEPCnt20", strcount)

            registry.GetStringValue("CYVELORTech", "CGEPSerial20", strserial)

            registry.GetStringValue("ControlPanel\Owner", "Owner", OwnerName)
            ' Falls back to the "Name" value when the "Owner" value is absent.
            If OwnerName = Nothing Then
                registry.GetStringValue("ControlPanel\Owner", "Name", OwnerName)
            End If
            strcount = Return_String(strcount)
            strserial = Return_String(strserial)
            OwnerName = Return_String1(OwnerName)
            If IsNumeric(strcount) Then

                ' Expired only when the use count exceeds 15 and the two characters before the
                ' last two of the serial, read as a number, also exceed 15. Example: serial
                ' "ABCD5012" gives "50". If those characters are not numeric, CInt throws, and the
                ' Catch skips the rest of the load, including filling txtserial.
                If CInt(strcount) > 15 And CInt(Mid(strserial, Len(strserial) - 3, 2)) > 15 Then
                    Lic.lblEvalMessage.Text = "Evaluation version has expired."
                    Lic.txtKey.Visible = True
                    ' Fills Lic's serial box with the same "74" rewrite used by cmdKey_Click. Exit
                    ' Sub skips the rewrite for this instance further down.
                    Lic.txtserial.Text = Mid(strserial, 1, Len(strserial) - 4) + "74" + Mid(strserial, Len(strserial) - 1, 2)
                    MsgBox("Evaluation version has expired. To continue using 'EngCalc' you will need to purchase the product.", MsgBoxStyle.OkOnly, "EngCalc - CYVELOR Technologies")
                    frmval = 1
                    Exit Sub

                Else
                    If Lic Is Nothing Then
                        Lic = New frmLicense

                    End If


                    If App_State = 0 Then
                        ' Remaining uses are 15 minus one less than the count from Get_Set_Count.
                        ' Example: a count of 4 gives 15 - 3 = 12.
                        lblEvalMessage.Text = "Evaluation version will expire after " + CStr(15 - CInt(CDbl(Initialize_App.Get_Set_Count) - 1)) + " uses "
                    End If
                    frmval = 1
                End If

            ElseIf strcount = "C0DElNSTALED" Then
                ' A count holding the marker alone is not enough to show the registered label; the
                ' serial must also carry 99 in those positions.
                If CInt(Mid(strserial, Len(strserial) - 3, 2)) = 99 Then
                    lblEvalMessage.Text = "Registered Version"
                End If

            End If

            ' Only the displayed copy is rewritten; the registry keeps its own digits, and
            ' cmdKey_Click applies the same rewrite itself.
            strserial = Mid(strserial, 1, Len(strserial) - 4) + "74" + Mid(strserial, Len(strserial) - 1, 2)

            txtserial.Text = strserial

            strformName = "k"
            If App_State = 1 Then
                MsgBox("Evaluation version has expired. To continue using 'EngCalc' you will need to purchase the product.")

            End If
        Catch
        End Try


    End Sub

    Private Sub frmLicense_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            ' Ignores resizes until frmLicense_Load has finished its first layout pass.
            If bool_Intialize = False Then Exit Sub
            ' Only two of the sizes accepted at load are reconsidered here, and the layout again
            ' follows the primary screen's orientation.
            If (Me.Height = 268 And Me.Width = 240) Or (Me.Height = 188 And Me.Width = 320) Then

                If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then
                    ' Neither flag is set to True in this class, so the matching layout is
                    ' reapplied on every qualifying resize. The flag for the other orientation is
                    ' cleared afterwards.
                    If bool_LandScape = False Then
                        Call LandScape()
                    End If
                    bool_Potrait = False
                ElseIf Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height Then
                    If bool_Potrait = False Then
                        Call Potrait()

                    End If
                    bool_LandScape = False
                End If
            Else
                If Device_Type = 3 Then
                    If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then
                        If bool_LandScape = False Then
                        End If
                        bool_Potrait = False
                    ElseIf Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height Then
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
    ''' Turns a text into an 8-character key. Each character of the trimmed text contributes its
    ''' character code divided by 17 and multiplied by 13 plus its position. That number is turned
    ''' into text with ".0" appended, stripped of dots, and cut to 12 characters. Example: "U" at
    ''' position 1 gives 85 / 17 * 14 = 70, then "70.0", then "700". An empty input returns Nothing.
    ''' </summary>
    Private Function Key_gen(ByVal Key As String) As String
        Dim i As Double
        Dim Keybuild As String
        Dim newkey As String

        For i = 1 To Len(Trim(Key))
            Keybuild = Asc(Mid(Trim(Key), i, 1)) / 17 * (14 + (i - 1))
            If Not InStr(1, Keybuild, ".", CompareMethod.Text) Then
                Keybuild = Keybuild + ".0"
            End If
            Keybuild = Replace(Keybuild, ".", "")
            Keybuild = Mid(Keybuild, 1, 12)
            newkey = newkey + Keybuild
        Next

        ' Shrinks the key to 8 characters by removing positions 1, 2, 3 and so on from the
        ' shrinking string. This drops every other character of what remains. Example:
        ' "ABCDEFGHIJ" loses "A", then "C", leaving "BDEFGHIJ".
        While Len(newkey) > 8
            For i = 1 To Len(newkey)
                newkey = remove_str(newkey, i, 1)
                If Len(newkey) = 8 Then
                    Exit For
                End If
            Next
        End While

        Key_gen = newkey
    End Function

    ''' <summary>
    ''' Returns str without the length characters starting at the 1-based start_position. Positions
    ''' outside the string remove nothing.
    ''' </summary>
    Private Function remove_str(ByVal str As String, ByVal start_position As Double, ByVal length As Integer) As String
        Dim temp_str As String
        Dim j, i As Integer

        i = Len(str)

        For j = 1 To i
            If Not (j >= start_position And j <= start_position + length - 1) Then
                temp_str = temp_str & Mid(str, j, 1)
            End If
        Next

        remove_str = temp_str
    End Function

    Private Sub frmLicense_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub
End Class

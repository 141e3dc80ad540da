' Converts a typed value between units picked from a list, using a comma-separated unit table
' embedded in the assembly as "EngCalc.tbUnits.txt". On confirmation, unitok_Click finds the
' selected unit's row to get a code (a) and the text d, then finds the row keyed by strfirmdi to
' get f, f1 and f3, and hands off to the four strnum_ routines, of which only the one equal to
' strnum acts. Each of those reads one input, converts it with doconvert_temp for four listed
' codes or DoConvert otherwise, shows the result and keeps it in its cnv field. All steps share
' state only through form fields, so the lookups must finish before the strnum_ routines run.
' Editing an input box clears its kept result, and both the confirm and cancel buttons hide the
' unit list and its panel.
Partial Public Class frm444AUTO
    Inherits System.Windows.Forms.Form
    Private Sub unitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unitok.Click

        ' A unit must be chosen first; this exit happens before the Try, so the list and panel
        ' stay visible for another pick.
        If lstbox.Text <> "" Then
            FromIndex = lstbox.Text.ToString
        Else
            MsgBox("Unit is Not Selected")
            Exit Sub
        End If

        str_passwd = "PASSWORD_PLACEHOLDER"

        Try
            ' The two tab branches do the same lookups and conversion; only this one also writes
            ' the unit text into the value label.
            If xxx_tabpage2 = 0 Then

                Dim txtfilename As String
                txtfilename = "EngCalc.tbUnits.txt"

                Dim u As System.Reflection.Assembly
                Dim txt, txt1 As System.IO.StreamReader
                Dim one1, two1 As String

                u = System.Reflection.Assembly.GetExecutingAssembly
                ' If the resource name does not match an embedded resource, the stream is Nothing
                ' and the reader constructor throws, which the empty Catch swallows.
                txt = New System.IO.StreamReader(u.GetManifestResourceStream(txtfilename))
                one1 = txt.ReadLine()
                ' ReadLine gives Nothing at end of stream, which VB treats as equal to "", so the
                ' scan stops at the end or at the first blank line.
                While one1 <> ""
                    Dim s1a As String = one1
                    Dim s1b() As Char = {","}
                    Dim s1c() As String = s1a.Split(s1b)
                    ' And evaluates both sides, so a row with fewer than four fields throws here
                    ' and ends the whole lookup through the Catch.
                    If s1c(1) = FromIndex And s1c(3) = sidval Then
                        a = s1c(0)
                        Exit While
                    End If
                    one1 = txt.ReadLine()
                End While
                ' This loop resumes on the row already matched, so it matches at once: for a row
                ' "X,Y,Z,W", a is X, then d is Y and d1 is Z. If no row matched, one1 is empty,
                ' this loop is skipped, and a, d and d1 keep whatever values they held before.
                Do Until one1 = ""
                    Dim s1a As String = one1
                    Dim s1b() As Char = {","}
                    Dim s1c() As String = s1a.Split(s1b)
                    If s1c(0) = a Then
                        d = s1c(1)
                        d1 = s1c(2)

                        Exit Do
                    End If
                    one1 = txt.ReadLine()
                Loop
                txt.Close()

                ' A fresh reader is needed because the first one has already moved past rows that
                ' may hold the strfirmdi key.
                txt1 = New System.IO.StreamReader(u.GetManifestResourceStream(txtfilename))
                two1 = txt1.ReadLine()
                Do Until two1 = ""
                    Dim s1a As String = two1
                    Dim s1b() As Char = {","}
                    Dim s1c() As String = s1a.Split(s1b)
                    If s1c(0) = strfirmdi Then
                        f = s1c(1)
                        f1 = s1c(2)
                        f3 = s1c(3)
                        Exit Do
                    End If
                    two1 = txt1.ReadLine()
                Loop
                txt1.Close()

                ' Each routine checks strnum itself, so calling all four runs at most one
                ' conversion.
                strnum_zero()
                strnum_one()
                strnum_two()
                strnum_three()

                ' With no code found, the label text is left unchanged and only the sizes are
                ' reset.
                If Len(a) = 0 Then GoTo last
                If strnum = 0 Then
                    lblvalues1.Text = txtlbl1 & "(" & d & ")"
                End If

                If strnum = 1 Then
                    lblvalues2.Text = txtlbl2 & "(" & d & ")"
                End If
                If strnum = 2 Then
                    lblvalues3.Text = txtlbl3 & "(" & d & ")"
                End If
                If strnum = 3 Then
                    lblvalues4.Text = txtlbl4 & "(" & d & ")"
                End If

last:
                ' Sizes are set again after the label text may have changed.
                lblvalues1.Size = New Size(122, 28)
                lblvalues2.Size = New Size(122, 28)
                lblvalues3.Size = New Size(122, 28)
                lblvalues4.Size = New Size(122, 28)
            End If
            If xxx_tabpage2 = 1 Then

                Dim txtfilename As String
                txtfilename = "EngCalc.tbUnits.txt"
                Dim u As System.Reflection.Assembly
                Dim txt, txt2 As System.IO.StreamReader
                Dim one1, two1 As String
                u = System.Reflection.Assembly.GetExecutingAssembly
                txt = New System.IO.StreamReader(u.GetManifestResourceStream(txtfilename))
                one1 = txt.ReadLine()

                While one1 <> ""
                    Dim s1a As String = one1
                    Dim s1b() As Char = {","}
                    Dim s1c() As String = s1a.Split(s1b)
                    If s1c(1) = FromIndex And s1c(3) = sidval Then
                        a = s1c(0)
                        Exit While
                    End If

                    one1 = txt.ReadLine()
                End While
                Do Until one1 = ""
                    Dim s1a As String = one1
                    Dim s1b() As Char = {","}
                    Dim s1c() As String = s1a.Split(s1b)
                    If s1c(0) = a Then
                        d = s1c(1)
                        d1 = s1c(2)

                        Exit Do
                    End If
                    one1 = txt.ReadLine()
                Loop

                txt.Close()
                txt2 = New System.IO.StreamReader(u.GetManifestResourceStream(txtfilename))
                two1 = txt2.ReadLine()
                Do Until two1 = ""
                    Dim s1a As String = two1
                    Dim s1b() As Char = {","}
                    Dim s1c() As String = s1a.Split(s1b)
                    If s1c(0) = strfirmdi Then
                        f = s1c(1)
                        f1 = s1c(2)
                        f3 = s1c(3)
                        Exit Do
                    End If
                    two1 = txt2.ReadLine()
                Loop

                txt2.Close()

                strnum_zero()
                strnum_one()
                strnum_two()
                strnum_three()
                lblvalues1.Size = New Size(122, 28)
                lblvalues2.Size = New Size(122, 28)
                lblvalues3.Size = New Size(122, 28)
                lblvalues4.Size = New Size(122, 28)

            End If

        Catch
        Finally
            ' Runs after success or a swallowed exception, closing the list and panel either way;
            ' its own Catch keeps a failure here from escaping the click handler.
            Try
                lstbox.Items.Clear()
                lstbox.Visible = False
                Panel4.Visible = False
                Panel4.Hide()
            Catch
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Closes the unit list without any lookup or conversion, leaving all shared fields as they
    ''' were.
    ''' </summary>
    Private Sub butcnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butcnl.Click

        lstbox.Items.Clear()
        lstbox.Visible = False
        Panel4.Visible = False
        Panel4.Hide()
    End Sub


    ''' <summary>
    ''' Converts the first input when strnum is 0, keeping the result in cnv1 for later use and
    ''' clearing it if txtValues1 is edited.
    ''' </summary>
    Public Sub strnum_zero()
        If strnum = 0 Then
            c = txt1
            ' These four codes go to doconvert_temp, which takes no f3; every other code goes to
            ' DoConvert with f3 as well.
            If a = "1021" Or a = "1015" Or a = "1017" Or a = "1020" Then
                cnv1 = doconvert_temp(c, d, f)
                Dim s As String
                ' The message reads value, source text, result, target text: with c "5", d "u1",
                ' cnv1 "10" and f "u2" it shows "5 u1=10 u2".
                s = c & " " & d & "=" & cnv1 & " " & f
                MsgBox(s, 64, "EngCalc- Sample Labs")
            Else
                cnv1 = DoConvert(c, d, f, f3)
                Dim s As String
                s = c & " " & d & "=" & cnv1 & " " & f
                MsgBox(s, 64, "EngCalc- Sample Labs")
            End If

            ' c is cleared so the next conversion cannot reuse a stale input; cnv1 is kept.
            c = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Same steps as strnum_zero for the second input, with strnum 1, c1 and cnv2.
    ''' </summary>
    Public Sub strnum_one()
        If strnum = 1 Then
            c1 = txt2
            If a = "1021" Or a = "1015" Or a = "1017" Or a = "1020" Then
                cnv2 = doconvert_temp(c1, d, f)
                Dim s As String
                s = c1 & " " & d & "=" & cnv2 & " " & f
                MsgBox(s, 64, "EngCalc- Sample Labs")
            Else
                cnv2 = DoConvert(c1, d, f, f3)
                Dim s As String
                s = c1 & " " & d & "=" & cnv2 & " " & f
                MsgBox(s, 64, "EngCalc- Sample Labs")
            End If

            c1 = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same steps for the third input, with strnum 2, c2 and cnv3.
    ''' </summary>
    Public Sub strnum_two()
        If strnum = 2 Then
            c2 = txt3
            If a = "1021" Or a = "1015" Or a = "1017" Or a = "1020" Then
                cnv3 = doconvert_temp(c2, d, f)
                Dim s As String
                s = c2 & " " & d & "=" & cnv3 & " " & f
                MsgBox(s, 64, "EngCalc- Sample Labs")
            Else
                cnv3 = DoConvert(c2, d, f, f3)
                Dim s As String
                s = c2 & " " & d & "=" & cnv3 & " " & f
                MsgBox(s, 64, "EngCalc- Sample Labs")
            End If
            c2 = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same steps for the fourth input, with strnum 3, c3 and cnv4.
    ''' </summary>
    Public Sub strnum_three()
        If strnum = 3 Then
            c3 = txt4
            If a = "1021" Or a = "1015" Or a = "1017" Or a = "1020" Then
                cnv4 = doconvert_temp(c3, d, f)
                Dim s As String
                s = c3 & " " & d & "=" & cnv4 & " " & f
                MsgBox(s, 64, "EngCalc- Sample Labs")
            Else
                cnv4 = DoConvert(c3, d, f, f3)
                Dim s As String
                s = c3 & " " & d & "=" & cnv4 & " " & f
                MsgBox(s, 64, "EngCalc- Sample Labs")
            End If
            c3 = Nothing
        End If
    End Sub
    ''' <summary>
    ''' A value typed anew into a field replaces the one taken through the unit list for it.
    ''' </summary>
    Private Sub txtValues_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.TextChanged, txtValues2.TextChanged, txtValues3.TextChanged, txtValues4.TextChanged
        ' Only the box that raised the event loses its kept result; the other three stay as they
        ' were.
        If sender Is txtValues1 Then cnv1 = Nothing
        If sender Is txtValues2 Then cnv2 = Nothing
        If sender Is txtValues3 Then cnv3 = Nothing
        If sender Is txtValues4 Then cnv4 = Nothing
    End Sub

End Class

Imports System.Reflection

''' <summary>
''' Drives the program as a user would: starts it through Module2.Main, runs the test's steps once
''' its first screen is up, answers every message box as it appears (keeping its text), and ends
''' the program when the steps are done.
''' </summary>
Public Module Driver
    Public Messages As New List(Of String)
    ''' <summary>Answers for the next Yes/No boxes; OK when empty.</summary>
    Public Answers As New Queue(Of DialogResult)

    ''' <summary>A new user: the program has no registry values yet.</summary>
    Public Sub Fresh()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("CYVELORTech", False)
    End Sub

    Private Function IsMessageBox(ByVal f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    Private Sub AnswerBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In OpenForms()
            If IsMessageBox(f) Then
                Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(CStr(fi.GetValue(f)))
                If Answers.Count > 0 Then f.DialogResult = Answers.Dequeue() Else f.DialogResult = DialogResult.OK
            End If
        Next
    End Sub

    Public Function OpenForms() As Form()
        Dim list As New List(Of Form)
        For Each f As Form In Application.OpenForms
            list.Add(f)
        Next
        Return list.ToArray()
    End Function

    ''' <summary>Starts the program, runs steps on its first screen, then closes it.</summary>
    Public Sub RunProgram(ByVal steps As Action)
        Messages.Clear()
        Dim err As Exception = Nothing
        Dim boxes As New Timer With {.Interval = 20}
        AddHandler boxes.Tick, AddressOf AnswerBoxes
        Dim start As New Timer With {.Interval = 50}
        AddHandler start.Tick, Sub()
                                   Dim forms As Form() = OpenForms()
                                   If forms.Length = 0 OrElse Not forms(0).Visible Then Return
                                   For Each f As Form In forms
                                       If IsMessageBox(f) Then Return
                                   Next
                                   ' Only once the program waits in its own message loop, not inside a load or a dialog.
                                   For Each fr As StackFrame In New StackTrace().GetFrames()
                                       Select Case fr.GetMethod().Name
                                           Case "OnLoad", "OnCreateControl", "ShowDialog", "RunDialog"
                                               Return
                                       End Select
                                   Next
                                   start.Stop()
                                   Try
                                       Pump()
                                       steps()
                                   Catch ex As Exception
                                       err = ex
                                   End Try
                                   For Each f As Form In OpenForms()
                                       f.Close()
                                   Next
                               End Sub
        boxes.Start()
        start.Start()
        Try
            Module2.Main()
        Finally
            boxes.Stop()
            start.Stop()
            boxes.Dispose()
            start.Dispose()
        End Try
        If Not err Is Nothing Then Throw New Exception(err.Message, err)
    End Sub

    Public Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>The newest open form of type T.</summary>
    Public Function Screen(Of T As Form)() As T
        Dim found As T = Nothing
        For Each f As Form In OpenForms()
            If TypeOf f Is T Then found = DirectCast(f, T)
        Next
        Assert.True(found IsNot Nothing, "no open " & GetType(T).Name)
        Return found
    End Function

    ''' <summary>A tap: buttons click, other controls raise their Click.</summary>
    Public Sub Tap(ByVal c As Control)
        If TypeOf c Is Button Then
            DirectCast(c, Button).PerformClick()
        Else
            c.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
        End If
        Pump()
    End Sub

    Public Sub Tap(ByVal m As MenuItem)
        m.PerformClick()
        Pump()
    End Sub

    ''' <summary>A form's control or menu item by its field name.</summary>
    Public Function Field(Of T)(ByVal owner As Object, ByVal name As String) As T
        Dim fi As FieldInfo = owner.GetType().GetField("_" & name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        If fi Is Nothing Then fi = owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        Assert.True(fi IsNot Nothing, "no field " & name)
        Return DirectCast(fi.GetValue(owner), T)
    End Function

    ''' <summary>Picks a group on the main menu (tap the logo, choose the group) and an item.</summary>
    Public Sub Launch(ByVal group As String, ByVal item As String)
        Dim main As frmMain = Screen(Of frmMain)()
        Tap(main.EngCalclogo)
        main.ListBox1.SelectedIndex = main.ListBox1.FindStringExact(group)
        Pump()
        main.lstMain.SelectedIndex = main.lstMain.FindStringExact(item)
        Pump()
        Assert.True(main.lstMain.SelectedIndex >= 0, "no item " & item)
        Tap(main.mainlaunch)
    End Sub
End Module

' Lays out an about form's picture, labels, panel and serial text box to fit the form's size and
' the screen's orientation, then shows a serial read from the registry. The Load handler compares
' the form's size with fixed Height/Width pairs to pick a device type. It then applies either the
' orientation-based layout or the square layout, and finally sets the flag that lets Resize act.
' Resize reapplies the portrait or landscape layout only for two of those sizes, guarded by the
' orientation flags.
Imports System.Reflection

Public Class frmAbout
    ''' <summary>
    ''' Stays False until Load has run, so Resize events raised while the form is being set up
    ''' return at once.
    ''' </summary>
    Private bool_Intialize As Boolean
    Private bool_LandScape As Boolean
    Private bool_Potrait As Boolean
    Private m As MethodInfo


    ''' <summary>
    ''' Compares the primary screen's width and height; when they are equal neither layout is
    ''' applied and the controls keep their current positions.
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
    ''' Fixed pixel positions for a screen taller than wide; Label1 is only resized, so its position
    ''' is left unchanged.
    ''' </summary>
    Public Sub Potrait()
        PictureBox1.Location = New Point(10, 8)
        PictureBox1.Size = New Size(60, 52)
        Label2.Location = New Point(2, 88)
        Label2.Size = New Size(54, 20)
        Label3.Location = New Point(2, 182)
        Label3.Size = New Size(236, 14)
        Label4.Location = New Point(30, 204)
        Label4.Size = New Size(164, 14)
        Panel5.Location = New Point(88, 20)
        Panel5.Size = New Size(140, 18)
        Label1.Size = New Size(140, 18)
        txtserialz.Location = New Point(0, 114)
        txtserialz.Size = New Size(240, 58)

    End Sub


    Public Sub LandScape()

        PictureBox1.Location = New Point(10, 4)
        PictureBox1.Size = New Size(60, 52)
        Label2.Location = New Point(2, 62)
        Label2.Size = New Size(48, 20)
        Label3.Location = New Point(34, 130)
        Label3.Size = New Size(236, 14)
        Label4.Location = New Point(68, 146)
        Label4.Size = New Size(164, 14)
        Panel5.Location = New Point(134, 14)
        Panel5.Size = New Size(140, 18)
        Label1.Size = New Size(140, 18)
        txtserialz.Location = New Point(2, 84)
        txtserialz.Size = New Size(308, 44)


    End Sub

    Public Sub Loadcontrols_Square()
        PictureBox1.Location = New Point(10, 8)
        PictureBox1.Size = New Size(60, 52)
        Label2.Location = New Point(2, 74)
        Label2.Size = New Size(54, 20)
        Label3.Location = New Point(0, 164)
        Label3.Size = New Size(232, 14)
        Label4.Location = New Point(30, 184)
        Label4.Size = New Size(164, 14)
        Panel5.Location = New Point(91, 20)
        Panel5.Size = New Size(140, 18)
        Label1.Size = New Size(140, 18)
        txtserialz.Location = New Point(2, 98)
        txtserialz.Size = New Size(230, 58)

    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' And binds tighter than Or, so each Height/Width pair is tested as a unit; for
            ' example Height 188 with Width 320 matches the second pair.
            If Me.Height = 294 And Me.Width = 240 Or Me.Height = 188 And Me.Width = 320 Or Me.Height = 214 And Me.Width = 320 Then

                Me.WindowState = FormWindowState.Normal
                Device_Type = 1
                Loadcontrols()

            ElseIf Me.Height = 240 And Me.Width = 240 Or Me.Height = 240 And Me.Width = 188 Or Me.Height = 188 And Me.Width = 240 Or Me.Height = 214 And Me.Width = 240 Or Me.Height = 240 And Me.Width = 214 Then

                ' Square and near-square sizes are maximized and always get the one square layout,
                ' with no orientation check.
                Me.WindowState = FormWindowState.Maximized
                Device_Type = 2
                Loadcontrols_Square()


            End If
        Catch
        End Try


        ' Set even when no size matched or the Try caught an error, so Resize is active from here
        ' on.
        bool_Intialize = True

        registry.GetStringValue("CYVELORTech", "CGEPSerial20", strserial)
        strserial = Return_String(strserial)
        ' Replaces the third- and fourth-to-last characters with "74" and keeps the last two: for
        ' a ten-character value this is characters 1 to 6, then "74", then characters 9 and 10. A
        ' value shorter than four characters gives Mid a negative length, which throws, and this
        ' line is outside the Try.
        txtserialz.Text = Mid(strserial, 1, Len(strserial) - 4) & "74" & Mid(strserial, Len(strserial) - 1, 2)

    End Sub
    Private Sub frmAbout_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub
   
    Private Sub frmAbout_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        Try
            If bool_Intialize = False Then Exit Sub

            ' Only these two sizes follow orientation changes; Height 188 with Width 320 is laid
            ' out at load but is not relaid here.
            If Me.Height = 294 And Me.Width = 240 Or Me.Height = 214 And Me.Width = 320 Then


                If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then
                    ' The layout is reapplied only while the matching flag is False, and the
                    ' opposite flag is cleared so that turning back later reapplies that layout.
                    If bool_LandScape = False Then Call LandScape()
                    bool_Potrait = False
                ElseIf Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height Then
                    If bool_Potrait = False Then Call Potrait()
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

End Class

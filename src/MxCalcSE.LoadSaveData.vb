' Keeps the calculator form's look and state in step with the device. It paints the unit panel in
' one of two colour layouts, refreshes the angle and decimal indicators when the form is
' activated, and rebuilds the layout when the screen turns between portrait and landscape.
' Calculator state is kept in a plain text file, one value per line. Load_Data reads the file in a
' fixed order, and Save_Data, run from the Closing handler, writes it back in the same order, so a
' field added to one must go at the same place in the other. Val_N ties the two together: it gives
' how many statistics values follow the nine header lines.
Imports System.IO

Partial Public Class MxCalcSE
    Inherits System.Windows.Forms.Form

    Private Sub Panel3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint
        Dim mybrush As New SolidBrush(Color.FromArgb(239, 130, 82))
        Dim g As Graphics = e.Graphics
        ' The two branches fill the same rectangles in a different order and colours; later fills
        ' cover earlier ones where they overlap, so the order decides which colour shows.
        If bool_Ptrt = True Then
            mybrush.Color = Color.FromArgb(82, 117, 132)
            g.FillRectangle(mybrush, 4, 32, 122, 16)
            g.FillRectangle(mybrush, 162, 32, 122, 16)
            g.FillRectangle(mybrush, 4, 1, 203, 28)
            mybrush.Color = Color.FromArgb(239, 130, 82)
            g.FillRectangle(mybrush, 4, 34, 198, 16)
            g.FillRectangle(mybrush, 4, 76, 198, 16)
            mybrush.Color = Color.FromArgb(123, 144, 66)
            g.FillRectangle(mybrush, 4, 2, 198, 28)
        Else
            mybrush.Color = Color.FromArgb(82, 117, 132)
            g.FillRectangle(mybrush, 4, 34, 198, 16)
            g.FillRectangle(mybrush, 4, 76, 198, 16)
            g.FillRectangle(mybrush, 4, 2, 198, 28)
            mybrush.Color = Color.FromArgb(239, 130, 82)
            g.FillRectangle(mybrush, 4, 32, 122, 16)
            g.FillRectangle(mybrush, 162, 32, 122, 16)
            mybrush.Color = Color.FromArgb(123, 144, 66)
            g.FillRectangle(mybrush, 4, 1, 203, 28)
        End If
        ' Label backgrounds are reset on every paint, whichever branch ran.
        lbl_From.BackColor = Color.FromArgb(214, 215, 214)
        lbl_To.BackColor = Color.FromArgb(214, 215, 214)
        lbl_Property.BackColor = Color.FromArgb(247, 247, 239)
        mybrush.Dispose()

    End Sub

    ' Hiding the unit panel takes the focus out of its boxes, as on the device, so that the keys
    ' type into the display again in the other modes.
    Private Sub Panel3_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel3.VisibleChanged
        If Not Panel3.Visible And (txt_From.Focused Or txt_To.Focused) Then txtVal.Focus()
    End Sub

    Private Sub MxCalcSE_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Indicator images are picked by offset, so Angle_Type 0 shows image 5 and Dec_Type 1
        ' shows image 3.
        Pic_Angle.Image = ImageList2.Images(Angle_Type + 5)
        Pic_Dec.Image = ImageList2.Images(Dec_Type + 2)
        Pic_Angle.Refresh()
        Pic_Dec.Refresh()
        ' bool_EqSolve is a one-shot flag: the display is rebuilt on the next activation and the
        ' flag is cleared, so later activations skip the rebuild.
        If bool_EqSolve = True Then
            Set_Display()
            bool_EqSolve = False
        End If
    End Sub

    Private Sub MxCalcSE_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            If bool_Intialize = False Then Exit Sub
            ' And binds tighter than Or, so this passes only for a 240 by 294 or a 320 by 214
            ' form, and other sizes are ignored; a square screen matches neither branch below.
            If Me.Height = 294 And Me.Width = 240 Or Me.Height = 214 And Me.Width = 320 Then
                If Screen.PrimaryScreen.Bounds.Width > Screen.PrimaryScreen.Bounds.Height Then
                    ' The layout is rebuilt only on a change of orientation, and clearing the
                    ' other flag lets a later turn back rebuild again.
                    If bool_LandScape = False Then
                        Landscape()
                        Set_Display()
                    End If
                    bool_Potrait = False
                Else
                    If Screen.PrimaryScreen.Bounds.Width < Screen.PrimaryScreen.Bounds.Height Then
                        If bool_Potrait = False Then
                            Potrait()
                            Set_Display()
                        End If
                        bool_LandScape = False
                    End If
                End If
            End If
        Catch
        End Try
    End Sub


    Public Enum Matrix_Operation
        New_Matrix = 0
        Copy_Matrix = 1
        Resize_matrix = 2
    End Enum

    Public Sub Load_Data()
        Dim fp As StreamReader = Nothing
        Try
            ''''Check File Existance
            Dim objstrm As StreamWriter
            ' A missing file is created empty, so the first ReadLine returns Nothing, which
            ' compares equal to "" and selects the defaults below.
            If Not File.Exists(AppPath() & path) = True Then
                objstrm = File.CreateText(AppPath() & path)
                objstrm.Flush()
                objstrm.Close()
            End If
            fp = New StreamReader(AppPath() & path)
            Dim Value As String
            Value = fp.ReadLine()
            If Value = "" Then
                txtVal.Text = "0"
                Category = 1
                Angle_Type = 0
                Dec_Type = 0
                DecP = 2
                Val_N = 0
                Last_N = 0
                updt_time = "N/A"
                Curr_Skin = 0
            Else
                txtVal.Text = Value
                ' A line that CInt cannot convert throws and jumps to the Catch, leaving the
                ' remaining fields as they were.
                Category = CInt(fp.ReadLine)
                Angle_Type = CInt(fp.ReadLine)
                Dec_Type = CInt(fp.ReadLine)
                DecP = CInt(fp.ReadLine)
                Val_N = CInt(fp.ReadLine)
                Last_N = CInt(fp.ReadLine)
                updt_time = fp.ReadLine

                ' Written from Curr_index but read into Curr_Skin, which is copied to Curr_index
                ' after the file closes, unless a read failed first.
                Curr_Skin = CInt(fp.ReadLine)


                Dim n As Integer
                ReDim Preserve stack_stats(Val_N - 1)
                For n = 0 To Val_N - 1

                    Value = fp.ReadLine
                    arrlst.Add(New stats(n, Value))
                    stack_stats(n) = CDbl(Value)

                Next


            End If
            fp.Close()
            ''''
            Curr_index = Curr_Skin
        Catch ex As Exception
            If fp IsNot Nothing Then fp.Close()
            ex.Message.ToString()
        End Try
    End Sub

    Public Sub Save_Data()
        Try
            ' File.CreateText replaces the earlier file, so each save writes the whole state again
            ' in the order Load_Data reads it.
            Dim fp As StreamWriter = File.CreateText(AppPath() & path)


            fp.WriteLine(txtVal.Text)
            fp.WriteLine(CStr(Category))
            fp.WriteLine(CStr(Angle_Type))
            fp.WriteLine(CStr(Dec_Type))
            fp.WriteLine(CStr(DecP))
            fp.WriteLine(CStr(Val_N))
            fp.WriteLine(CStr(Last_N))
            fp.WriteLine(updt_time)
            fp.WriteLine(CStr(Curr_index))


            Dim n As Integer
            For n = 0 To Val_N - 1
                mystats = arrlst(n)
                ' Empty or non-numeric values are written as 0 so that CDbl in Load_Data can read
                ' every line back.
                If mystats.model = "" Or Not IsNumeric(mystats.model) Then
                    mystats.model = "0"
                End If
                fp.WriteLine(mystats.model)
            Next

            fp.Flush()
            fp.Close()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub MxCalcSE_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Saving on Closing writes the state before the form goes away, ready for Load_Data to
        ' restore.
        Save_Data()
    End Sub

    Private Sub PnlStatistics_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlStatistics.GotFocus

    End Sub

    Public Enum To_Unit
        btn_1
        btn_2
    End Enum
End Class

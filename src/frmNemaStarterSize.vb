''' <summary>
''' Fills seven combo boxes from the PropNema table so that each box lists one column and item N of
''' every box comes from the same row. Choosing an item in any box stores its index in objTemp, and
''' cbTemp then applies that index to all seven boxes. Together the boxes show every column of the
''' selected row.
''' </summary>
Public Class frmNemaStarterSize

    Dim strValue As String
    Dim objTemp As Object

    Private Sub cbTemp()
        ' objTemp holds the Integer index as an Object and is converted back on each assignment;
        ' an index of -1 clears all seven boxes.
        cboval0.SelectedIndex = objTemp
        cboval1.SelectedIndex = objTemp
        cboval2.SelectedIndex = objTemp
        cboval3.SelectedIndex = objTemp
        cboval4.SelectedIndex = objTemp
        cboval5.SelectedIndex = objTemp
        cboval6.SelectedIndex = objTemp
    End Sub

    Private Sub cboval0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval0.SelectedIndexChanged

        Try

            ' Any exception from reading the index or from cbTemp is caught and ignored, so the
            ' box selections stay however far the update got.
            objTemp = cboval0.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cboval1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval1.SelectedIndexChanged

        Try

            objTemp = cboval1.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cboval2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval2.SelectedIndexChanged

        Try

            objTemp = cboval2.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cboval3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval3.SelectedIndexChanged

        Try

            objTemp = cboval3.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cboval4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval4.SelectedIndexChanged

        Try

            objTemp = cboval4.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cboval5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval5.SelectedIndexChanged

        Try

            objTemp = cboval5.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cboval6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval6.SelectedIndexChanged

        Try

            objTemp = cboval6.SelectedIndex
            cbTemp()
        Catch
        End Try

    End Sub

    Private Sub frmNemaStarterSize_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rec1 = New InTheHand.AdoceNet.Recordset
        ' Rows are sorted by val1. Because all boxes are filled from the same loop, their items
        ' line up by row: for example, the third row becomes index 2 in every box.
        rec1.Open("select * from PropNema order by val1 ", con)
        Do While Not rec1.EOF
            ' Field 0 is skipped, and fields 1 to 7 feed cboval0 to cboval6 in order.
            cboval0.Items.Add(rec1.Fields(1).Value)
            cboval1.Items.Add(rec1.Fields(2).Value)
            cboval2.Items.Add(rec1.Fields(3).Value)
            cboval3.Items.Add(rec1.Fields(4).Value)
            cboval4.Items.Add(rec1.Fields(5).Value)
            cboval5.Items.Add(rec1.Fields(6).Value)
            cboval6.Items.Add(rec1.Fields(7).Value)
            rec1.MoveNext()
        Loop
        ' The recordset is closed only after every row has been read.
        rec1.Close()

    End Sub

    Private Sub frmNemaStarterSize_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub
End Class

' Loads every row of the PropSolar table into six combo boxes, one column per box, when the form
' opens, so that item i in each box comes from the same row. Picking an entry in any of the six
' boxes stores its index in objTemp, and cbTemp then moves all six boxes to that index. The boxes
' therefore always show one record side by side. The load must run before any selection can be
' synchronised.
Option Strict Off
Option Explicit On
Partial Public Class frmSolarRadiation

	Dim a() As String
	''' <summary>
	''' Untyped and shared between the selection handlers and cbTemp: it holds the last selected
	''' index, which is then copied to every box.
	''' </summary>
	Dim objTemp 

	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

    ''' <summary>
    ''' Setting SelectedIndex on a box that is not already at that index raises its own
    ''' SelectedIndexChanged, which calls back in here with the same value. The nesting stops once
    ''' every box already holds the index. For example, picking index 2 in cbo4 puts all six boxes
    ''' on the third row loaded.
    ''' </summary>
    Private Sub cbTemp()
        cbo1.SelectedIndex = objTemp
        cbo2.SelectedIndex = objTemp
        cbo3.SelectedIndex = objTemp
        cbo4.SelectedIndex = objTemp
        cbo5.SelectedIndex = objTemp
        cbo6.SelectedIndex = objTemp
    End Sub
    Private Sub frmSolarRadiation_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Field 0 of each row is never shown; fields 1 to 7 fill the boxes.
        rec1 = New InTheHand.AdoceNet.Recordset
        rec1.Open("select * from PropSolar", con)
        Do While Not rec1.EOF
            ' cbo1 shows field 2, then a comma, then field 1, so a row whose field 2 is "A" and
            ' field 1 is "B" appears as "A,B".
            cbo1.Items.Add(rec1.Fields(2).Value & "," & rec1.Fields(1).Value)
            cbo2.Items.Add(rec1.Fields(3).Value)
            cbo3.Items.Add(rec1.Fields(4).Value)
            cbo4.Items.Add(rec1.Fields(5).Value)
            cbo5.Items.Add(rec1.Fields(6).Value)
            cbo6.Items.Add(rec1.Fields(7).Value)
            ' The loop adds exactly one item per row to each of the six boxes, which keeps their
            ' item counts equal so that cbTemp can match the boxes by index.
            rec1.MoveNext()
        Loop
        rec1.Close()
    End Sub
    Private Sub cbo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo1.SelectedIndexChanged
        ' Any exception from the synchronisation, such as an index beyond a box's item count, is
        ' discarded without notice. The same pattern repeats in the other five handlers.
        Try
            objTemp = cbo1.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Clears both the items and the text, but only of visible boxes. Hidden boxes keep their
    ''' items, so afterwards the boxes can hold different numbers of items.
    ''' </summary>
    Sub cmCLS()
        If cbo1.Visible = True Then
            cbo1.Items.Clear()
            cbo1.Text = ""
        End If
        If cbo2.Visible = True Then
            cbo2.Items.Clear()
            cbo2.Text = ""
        End If
        If cbo3.Visible = True Then
            cbo3.Items.Clear()
            cbo3.Text = ""
        End If
        If cbo4.Visible = True Then
            cbo4.Items.Clear()
            cbo4.Text = ""
        End If
        If cbo5.Visible = True Then
            cbo5.Items.Clear()
            cbo5.Text = ""
        End If
        If cbo6.Visible = True Then
            cbo6.Items.Clear()
            cbo6.Text = ""
        End If

    End Sub
    Sub cbitemselect(ByVal fieldname As String, ByVal x As Integer, ByVal intid As String)

    End Sub
    Sub cbFocusVal(ByVal flsname As String)

    End Sub
    ''' <summary>
    ''' Unlike cmCLS, this empties only the displayed text of visible boxes and leaves their items
    ''' in place.
    ''' </summary>
    Private Sub cbClear()
        If cbo1.Visible = True Then
            cbo1.Text = ""
        End If
        If cbo2.Visible = True Then
            cbo2.Text = ""
        End If
        If cbo3.Visible = True Then
            cbo3.Text = ""
        End If
        If cbo4.Visible = True Then
            cbo4.Text = ""
        End If
        If cbo5.Visible = True Then
            cbo5.Text = ""
        End If
        If cbo6.Visible = True Then
            cbo6.Text = ""
        End If

    End Sub
    Private Sub cbo1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo1.GotFocus

    End Sub

    Private Sub cbo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo2.SelectedIndexChanged
        Try
            objTemp = cbo2.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cbo2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbo2.KeyDown
    End Sub

    Private Sub cbo2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo2.GotFocus

    End Sub

    Private Sub cbo3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo3.SelectedIndexChanged
        Try
            objTemp = cbo3.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cbo3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo3.GotFocus

    End Sub

    Private Sub cbo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo4.SelectedIndexChanged
        Try
            objTemp = cbo4.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cbo4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo4.GotFocus

    End Sub

    Private Sub Cbo5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo5.SelectedIndexChanged

        Try
            objTemp = cbo5.SelectedIndex
            cbTemp()
        Catch
        End Try

    End Sub

    Private Sub cbo5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo5.GotFocus

    End Sub

    Private Sub cbo6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo6.SelectedIndexChanged
        Try
            objTemp = cbo6.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cbo6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbo6.MouseDown

    End Sub

    Private Sub cbo6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo6.GotFocus

    End Sub

    ''' <summary>
    ''' cbo7 is neither filled at load nor moved by cbTemp, and its handlers do nothing.
    ''' </summary>
    Private Sub cbo7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo7.SelectedIndexChanged

    End Sub

    Private Sub cbo7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbo7.KeyDown

    End Sub

    Private Sub cbo7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo7.GotFocus

    End Sub

    ''' <summary>
    ''' Nothing is done here, so e.Cancel is left as it is and closing goes ahead.
    ''' </summary>
    Private Sub frmSolarRadiation_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub

End Class

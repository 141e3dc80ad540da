' Builds a lookup form on which each record of the PropIEC table becomes one row spread across
' seven drop-down lists, one list per column. On load the recordset is read once over the shared
' connection `con`, and each record adds one item to every list in the same order. Choosing an
' item in any of the first six lists stores its index in `objTemp`, and `cbTemp` then applies that
' index to all six, so they show the same record. The menu item opens a help window and records
' this form's key in `strformName` first.
Option Explicit On 

Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports InTheHand.AdoceNet

Public Class frmIECFrame

    ''' <summary>
    ''' Holds the index last chosen in one of lists 0–5. It is declared as Object, so it is
    ''' converted back to an Integer when `cbTemp` assigns it to `SelectedIndex`.
    ''' </summary>
    Dim objTemp As Object
    ''' <summary>
    ''' Applying the index makes these lists raise their own SelectedIndexChanged handlers, which
    ''' call this method again with the same index. The repeated calls stop once every list already
    ''' holds that index. `cboval6` is filled on load but is not kept in step here.
    ''' </summary>
    Private Sub cbTemp()
        cboval0.SelectedIndex = objTemp
        cboval1.SelectedIndex = objTemp
        cboval2.SelectedIndex = objTemp
        cboval3.SelectedIndex = objTemp
        cboval4.SelectedIndex = objTemp
        cboval5.SelectedIndex = objTemp
    End Sub

    Private Sub frmIECFrame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


         ' The items are added one record at a time, so index i means the same record in every
         ' list. For example, index 2 in each list shows fields 1–7 of the third record read.
         rec1 = New Recordset()
          rec1.Open("select * from PropIEC", con)
         Do Until rec1.EOF
            cboval0.Items.Add(rec1.Fields(1).Value)
            cboval1.Items.Add(rec1.Fields(2).Value)
            cboval2.Items.Add(rec1.Fields(3).Value)
            cboval3.Items.Add(rec1.Fields(4).Value)
            cboval4.Items.Add(rec1.Fields(5).Value)
            cboval5.Items.Add(rec1.Fields(6).Value)
            cboval6.Items.Add(rec1.Fields(7).Value)
            rec1.MoveNext()

         Loop

         ' Every record has been copied into the lists by now, so the recordset is no longer
         ' needed after loading.
         rec1.Close()
  End Sub

  
    ''' <summary>
    ''' Any exception raised while the lists are being kept in step is discarded. In that case some
    ''' lists may already show the new record while others still show the old one. The handlers for
    ''' lists 1–5 follow the same pattern.
    ''' </summary>
    Private Sub cboval0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval0.SelectedIndexChanged
        Try
            objTemp = cboval0.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cboval0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval0.GotFocus


    End Sub
    ''' <summary>
    ''' Clears the items of lists 0–5 but leaves `cboval6` untouched. Once the lists are empty,
    ''' `SelectedIndex` is -1, and an index can be applied again only after the lists are refilled.
    ''' </summary>
    Public Sub clsCMD()
        cboval0.Items.Clear()
        cboval1.Items.Clear()
        cboval2.Items.Clear()
        cboval3.Items.Clear()
        cboval4.Items.Clear()
        cboval5.Items.Clear()
    End Sub


    Public Sub cbitemselect(ByVal FldName As String, ByVal x As String, ByVal intid As Integer)

    End Sub

    Public Sub cbFocusVal(ByVal FldName As String)

    End Sub
    ''' <summary>
    ''' Blanks only the text of the lists that are visible, covering all eight lists including
    ''' `cboval7`. The item collections are not cleared.
    ''' </summary>
    Private Sub cbValidBlank()
        If cboval0.Visible = True Then cboval0.Text = ""
        If cboval1.Visible = True Then cboval1.Text = ""
        If cboval2.Visible = True Then cboval2.Text = ""
        If cboval3.Visible = True Then cboval3.Text = ""
        If cboval4.Visible = True Then cboval4.Text = ""
        If cboval5.Visible = True Then cboval5.Text = ""
        If cboval6.Visible = True Then cboval6.Text = ""
        If cboval7.Visible = True Then cboval7.Text = ""
    End Sub

    Private Sub cboval1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval1.SelectedIndexChanged
        Try


            objTemp = cboval1.SelectedIndex
            cbTemp()
        Catch
        End Try

    End Sub

    Private Sub cboval1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval1.GotFocus


    End Sub

    Private Sub cboval2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval2.SelectedIndexChanged
        Try


            objTemp = cboval2.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cboval2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval2.GotFocus


    End Sub

    Private Sub cboval3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval3.SelectedIndexChanged
        Try


            objTemp = cboval3.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cboval3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval3.GotFocus


    End Sub

    Private Sub cboval4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval4.SelectedIndexChanged
        Try


            objTemp = cboval4.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cboval4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval4.GotFocus


    End Sub

    Private Sub cboval5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval5.SelectedIndexChanged
        Try


            objTemp = cboval5.SelectedIndex
            cbTemp()
        Catch
        End Try
    End Sub

    Private Sub cboval5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval5.GotFocus


    End Sub

   
    Private Sub cboval7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval7.SelectedIndexChanged

    End Sub

    Private Sub cboval7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval7.GotFocus

    End Sub

    Private Sub cboval6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval6.SelectedIndexChanged

    End Sub

    Private Sub cboval6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboval6.GotFocus

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim objfrmHelp As frmHelp
        ' The help form is given this key before it is created.
        strformName = "PIEC"
        objfrmHelp = New frmHelp()
        objfrmHelp.LblTitle.Text = "IEC Frame Dimensions - AC Motors"
        objfrmHelp.Show()
    End Sub

    Private Sub frmIECFrame_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub
End Class

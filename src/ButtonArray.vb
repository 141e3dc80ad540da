''' <summary>
''' Keeps combo boxes on a host form: AddNewButton creates each one, stores it in the collection,
''' wires its selection change to ClickHandler, places it and returns it, and the constructor sets
''' the form before adding the first. ClickHandler saves the newest box's selected index as text,
''' which RestoreSelection writes back.
''' </summary>
Public Class ButtonArray
    Inherits System.Collections.CollectionBase
    Public ReadOnly HostForm As System.Windows.Forms.Form
    Private selectedIndexText As String
    Private aButton As New System.Windows.Forms.ComboBox
    Public Function AddNewButton() As System.Windows.Forms.ComboBox
        Me.aButton = New System.Windows.Forms.ComboBox
        Me.List.Add(Me.aButton)

        AddHandler aButton.SelectedIndexChanged, AddressOf Me.ClickHandler

        Me.HostForm.Controls.Add(Me.aButton)
        ' Count already includes the new box, so the first sits at Top 25 and the third at 75.
        Me.aButton.Top = Me.Count * 25
        Me.aButton.Height = 5
        Me.aButton.Left = 100
        Me.aButton.Text = "Button " & Me.Count.ToString


        Return Me.aButton

    End Function

    Public Sub New(ByVal host As Form)
        Me.HostForm = host
        AddNewButton()
    End Sub
    Default Public ReadOnly Property Item(ByVal Index As Integer) As System.Windows.Forms.ComboBox
        Get
            Return CType(Me.List.Item(Index), System.Windows.Forms.ComboBox)
        End Get
    End Property

    Public Sub ClickHandler(ByVal sender As Object, ByVal e As EventArgs)
        MessageBox.Show("you have clicked button ")
        ' Reads aButton, the most recently created box, rather than sender.
        selectedIndexText = CStr(aButton.SelectedIndex)
        RestoreSelection()

    End Sub
    Public Function RestoreSelection() As Object
        aButton.SelectedIndex = CInt(selectedIndexText)
    End Function

End Class

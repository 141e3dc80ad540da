''' <summary>
''' One entry of MxCalc's statistics data: its place in the list and its value as typed (model).
''' The data grid shows one row per entry.
''' </summary>
Public Class stats
    Private _index As Integer
    Private _model As String

    Public Sub New(ByVal index As Integer, ByVal value As String)
        _index = index
        _model = value
    End Sub

    Public ReadOnly Property index() As Integer
        Get
            Return _index
        End Get
    End Property

    Public Property model() As String
        Get
            Return _model
        End Get
        Set(ByVal value As String)
            _model = value
        End Set
    End Property
End Class

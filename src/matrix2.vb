''' <summary>
''' Holds a named matrix as a two-dimensional Double array with row and column counts and an error
''' text field. Its members cover element access, arithmetic, transpose, eigen values and vectors,
''' rank, norm, solving, determinant, adjoint and inverse. Most operations take other matrix2
''' instances as operands.
''' </summary>
Friend Class matrix2
    Public MatrixName As String
    Private MatrixData(,) As Double
    ''' <summary>
    ''' Row and Col are Double, while GetData and SetData take Short indices limited to 32767.
    ''' </summary>
    Public Row As Double
    Public Col As Double
    Public _Error_Matrix As String

    Public Sub assing(ByVal str_Renamed As String)
    End Sub

    Public ReadOnly Property Get_Result() As Double(,)
        Get
        End Get
    End Property

    Private Function Get_Matrix_byname(ByVal name As String) As Double(,)
    End Function

    Public Function GetData(ByVal i As Short, ByVal j As Short) As Double
    End Function

    ''' <summary>
    ''' val_Renamed is passed ByRef, so the caller must supply a variable rather than a constant
    ''' expression.
    ''' </summary>
    Public Sub SetData(ByVal i As Short, ByVal j As Short, ByRef val_Renamed As Double)
    End Sub

    Public Sub SetDim()
    End Sub

    Public Sub add(ByVal a As matrix2, ByVal b As matrix2)
    End Sub

    Public Sub Subtract(ByVal a As matrix2, ByVal b As matrix2)
    End Sub

    Public Sub ConstXmatrix(ByVal a As matrix2, ByVal CT As Double)
    End Sub

    Public Sub Transpose()
    End Sub

    Public Sub Mult(ByVal a As matrix2)
    End Sub

    Public Sub EigenValue(ByVal a As matrix2)
    End Sub

    Public Sub EigenVector(ByVal a As matrix2)
    End Sub

    Public Function Rank(ByVal a As matrix2) As Double
    End Function

    Public Function ForbNorm(ByVal a As matrix2) As Double
    End Function

    Public Sub Solve(ByVal a As matrix2, ByVal b As matrix2)
    End Sub

    Private Function Set_JaggedArray(ByVal a As matrix2) As Double()()
    End Function

    Public Function Determinant() As Double
    End Function

    Public Sub Adjoint(ByRef a As matrix2)
    End Sub

    Public Sub Inverse(ByVal a As matrix2)
    End Sub
End Class

''' <summary>
''' Mutable Double holder whose add sums one wrapper into another in place.
''' </summary>
Friend Class wDouble
    Public value As Double

    ''' <summary>
    ''' Changes the first argument itself and returns that same object, not a copy.
    ''' </summary>
    Public Function add(ByRef value As wDouble, ByRef othervalue As wDouble)
        value.value += othervalue.value
        Return value
    End Function

End Class

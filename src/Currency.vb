''' <summary>
''' The currency converter's lists and state: the ISO codes (CURRARR) and their names (CURRARRAY),
''' in the same order, the column a factor belongs to, and the time of the last rate update.
''' </summary>
Module Currency
    Public CURRARR(132) As String
    Public CURRARRAY(132) As String
    Public updt_time As String

    Public Enum frm_Factor
        combo1 = 0
        combo2 = 1
        combo3 = 2
    End Enum

    Public Sub INICURR()
    End Sub

    Public Sub INICurrency()
    End Sub
End Module

''' <summary>
''' Tells whether the quote service can be reached.
''' </summary>
Public Class cDetectInternet
    Public Shared Function DetectInternet() As Boolean
        Return False
    End Function
End Class

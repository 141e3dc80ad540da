''' <summary>
''' The program's registry helpers over Microsoft.Win32.Registry (current user; Mono keeps it under
''' ~/.mono/registry), and the values the calculator screens hand on to each other.
''' </summary>
Module registry
    Public strnum As String
    Public txt1, txt2, txt3, txt4, txt_oput As String
    Public gp_nm, CalculatorNm As String
    Public tablename, proptablename As String
    Public selection As Integer

    Private Function OpenKey(ByVal key As String) As Microsoft.Win32.RegistryKey
        Return Microsoft.Win32.Registry.CurrentUser.CreateSubKey(key)
    End Function

    Public Function CreateKey(ByVal key As String) As Integer
        OpenKey(key).Close()
        Return 0
    End Function

    Public Function CreateValueString(ByVal key As String, ByVal name As String, ByVal value As String) As Integer
        Return SetValueString(key, name, value)
    End Function

    Public Function SetValueString(ByVal key As String, ByVal name As String, ByVal value As String) As Integer
        Dim k As Microsoft.Win32.RegistryKey = OpenKey(key)
        k.SetValue(name, value)
        k.Close()
        Return 0
    End Function

    Public Function GetStringValue(ByVal key As String, ByVal name As String, ByRef value As String) As Integer
        Dim k As Microsoft.Win32.RegistryKey = OpenKey(key)
        value = CStr(k.GetValue(name, ""))
        k.Close()
        Return 0
    End Function

    ' frmMain keeps its last group under these.
    Public Sub GetValueGID(ByVal key As String, ByVal name As String, ByRef value As String)
        GetStringValue(key, name, value)
    End Sub

    Public Sub SetValueGID(ByVal key As String, ByVal name As String, ByVal value As String)
        SetValueString(key, name, value)
    End Sub
End Module

''' <summary>
''' The database keeps unit names, unit lists and formulas enciphered with the program's key:
''' each character is combined with the key's character at the same place (wrapping) and written
''' as four hex digits. The same text and key always give the same cipher, so rows can be found by
''' their enciphered name.
''' </summary>
Module TextCipher
    Function EncryptText(ByVal text As String, ByVal key As String) As String
        Dim sb As New System.Text.StringBuilder
        For i As Integer = 0 To Len(text) - 1
            sb.Append(Hex(AscW(text.Chars(i)) Xor AscW(key.Chars(i Mod key.Length))).PadLeft(4, "0"c))
        Next
        Return sb.ToString
    End Function

    Function DecryptText(ByVal text As String, ByVal key As String) As String
        Dim sb As New System.Text.StringBuilder
        If text Is Nothing Then Return ""
        For i As Integer = 0 To text.Length \ 4 - 1
            sb.Append(ChrW(CInt("&H" & text.Substring(i * 4, 4)) Xor AscW(key.Chars(i Mod key.Length))))
        Next
        Return sb.ToString
    End Function
End Module

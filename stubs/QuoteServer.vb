' Stand-in for the internet quote service the currency update calls (written in a later step).
Module QuoteServer
    Sub Main()
    End Sub
End Module

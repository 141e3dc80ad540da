' Stand-in for the internet quote service the currency update calls (Webmoney.GetcurrencyLatest):
' a small HTTP server on 127.0.0.1. A request such as
'   /d/quotes.csv?f=sl1d1t1c1ohgv&e=.csv&s=USDEUR=X
' gets one CSV line in the service's format: symbol, last price, date, time, change, open, high,
' low, volume, with the text fields in quotes:
'   "USDEUR=X",0.9312,"6/14/2024","4:00pm",0.00,0.9312,0.9312,0.9312,0
' A pair it has no rate for gets "N/A" fields and a price of 0.00.
' Its rates come from its own data file, read at every request: one currency a line,
' "code,rate per US dollar,date,time" (e.g. EUR,0.9312,6/14/2024,4:00pm); a pair AAABBB is
' rate(BBB) / rate(AAA), with the date and time of BBB's line.
' Start: mono Stubs.exe [port] [data file]  (defaults: 8642 and quotes.txt beside the program).

Public Module QuoteServer
    Private listener As HttpListener
    Private dataFile As String

    Sub Main(ByVal args() As String)
        Dim port As Integer = 8642
        Dim file As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "quotes.txt")
        If args.Length > 0 Then port = CInt(args(0))
        If args.Length > 1 Then file = IO.Path.GetFullPath(args(1))
        Start(port, file)
        Console.WriteLine("Quote server on http://127.0.0.1:" & port & "/ with the rates of " & file)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Answers on 127.0.0.1:port from a background thread until StopServer.</summary>
    Public Sub Start(ByVal port As Integer, ByVal file As String)
        dataFile = file
        listener = New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Dim t As New Threading.Thread(AddressOf Serve)
        t.IsBackground = True
        t.Start(listener)
    End Sub

    Public Sub StopServer()
        If Not listener Is Nothing Then listener.Close()
        listener = Nothing
    End Sub

    Private Sub Serve(ByVal state As Object)
        Dim l As HttpListener = CType(state, HttpListener)
        Do
            Dim ctx As HttpListenerContext
            Try
                ctx = l.GetContext()
            Catch
                Exit Do
            End Try
            Try
                Dim body() As Byte = Text.Encoding.ASCII.GetBytes(Quote(Symbol(ctx.Request.Url.Query)) & vbCrLf)
                ctx.Response.ContentType = "text/csv"
                ctx.Response.ContentLength64 = body.Length
                ctx.Response.OutputStream.Write(body, 0, body.Length)
            Catch
                ctx.Response.StatusCode = 500
            End Try
            ctx.Response.Close()
        Loop
    End Sub

    ' The s= parameter of the query; its value holds an "=" of its own.
    Private Function Symbol(ByVal query As String) As String
        For Each part As String In query.TrimStart("?"c).Split("&"c)
            If part.StartsWith("s=") Then Return Uri.UnescapeDataString(part.Substring(2))
        Next
        Return ""
    End Function

    Private Function Quote(ByVal sym As String) As String
        Dim rates As New Dictionary(Of String, String())
        For Each line As String In IO.File.ReadAllLines(dataFile)
            Dim f() As String = line.Split(","c)
            If f.Length >= 4 Then rates(f(0).Trim().ToUpperInvariant()) = f
        Next
        Dim s As String = sym.ToUpperInvariant()
        If s.Length = 8 AndAlso s.EndsWith("=X") AndAlso rates.ContainsKey(s.Substring(0, 3)) AndAlso rates.ContainsKey(s.Substring(3, 3)) Then
            Dim fromRate As Double = Double.Parse(rates(s.Substring(0, 3))(1), CultureInfo.InvariantCulture)
            Dim toLine() As String = rates(s.Substring(3, 3))
            Dim price As String = Math.Round(Double.Parse(toLine(1), CultureInfo.InvariantCulture) / fromRate, 4).ToString(CultureInfo.InvariantCulture)
            Return """" & sym & """," & price & ",""" & toLine(2).Trim() & """,""" & toLine(3).Trim() & """,0.00," & price & "," & price & "," & price & ",0"
        End If
        Return """" & sym & """,0.00,""N/A"",""N/A"",N/A,N/A,N/A,N/A,N/A"
    End Function
End Module

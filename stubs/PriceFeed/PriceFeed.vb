' Price feed stand-in (a stub, not the real server): answers the client's HTTP requests, which reach it as their
' proxy on 127.0.0.1, with the feed, the home page and the search page built from the records in pricefeed.txt.
' Any other host or path gets 404, the status check server's too.
' Usage: mono PriceFeed.exe PORT DATAFILE
Imports System.Collections.Specialized
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module PriceFeed
    Private Data As String()

    Sub Main(ByVal args() As String)
        Data = File.ReadAllLines(args(1))
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                Try
                    Dim reader As New StreamReader(stream)
                    ' A proxied request line holds the whole URL: "GET http://host/path?query HTTP/1.1".
                    Dim request = reader.ReadLine()
                    If request Is Nothing Then Continue Do
                    Dim target = request.Split(" "c)(1)
                    Do While reader.ReadLine() <> ""
                    Loop
                    Dim body = Answer(New Uri(New Uri("http://localhost/"), target))
                    Dim status = If(body Is Nothing, "404 Not Found", "200 OK")
                    If body Is Nothing Then body = "<html><body>Not found</body></html>"
                    Dim bytes = Encoding.UTF8.GetBytes(body)
                    Dim head = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: text/html; charset=utf-8" & vbCrLf &
                        "Content-Length: " & bytes.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                    stream.Write(head, 0, head.Length)
                    stream.Write(bytes, 0, bytes.Length)
                Catch ex As IOException
                End Try
            End Using
        Loop
    End Sub

    ' The records of one kind, without the kind.
    Private Function Records(ByVal kind As String) As String()
        Return (From line In Data Where line.StartsWith(kind & " ") Select line.Substring(kind.Length + 1)).ToArray()
    End Function

    ' The page for a URL, or Nothing for 404.
    Private Function Answer(ByVal url As Uri) As String
        Dim home As New Uri(Records("home")(0)), search As New Uri(Records("search")(0))
        If url.Host <> home.Host Then Return Nothing
        If url.PathAndQuery = "/appfeed.php?data=marquee" Then
            Dim sections = From kind In {"banner", "game", "product", "server", "faction", "home", "search"} Select String.Join("|", Records(kind))
            Return String.Join("----", sections)
        ElseIf url.AbsolutePath = home.AbsolutePath Then
            Dim games = From g In Records("game") Select "<li>" & g.Split(":"c)(1) & "</li>"
            Return "<html><body><h1>" & Records("banner")(0) & "</h1><ul>" & String.Join("", games) & "</ul></body></html>"
        ElseIf url.AbsolutePath = search.AbsolutePath Then
            Return SearchPage(url)
        End If
        Return Nothing
    End Function

    ' The offers that match the query, cheapest first, each priced for the amount asked.
    Private Function SearchPage(ByVal url As Uri) As String
        Dim query As New NameValueCollection
        For Each pair In url.Query.TrimStart("?"c).Split("&"c)
            Dim parts = pair.Split("="c)
            If parts.Length = 2 Then query(parts(0)) = Uri.UnescapeDataString(parts(1))
        Next
        Dim product = query("product") & If(query("itemid") Is Nothing, "", "-" & query("itemid"))
        Dim amount = If(query("amount") Is Nothing, 1, Val(query("amount")))
        Dim offers = From o In Records("offer") Let f = o.Split(":"c)
                     Where f(1) = query("game") AndAlso f(2) = product AndAlso
                           (query("server") Is Nothing OrElse f(3) = query("server")) AndAlso
                           (query("faction") Is Nothing OrElse f(4) = query("faction"))
                     Order By Val(f(5))
                     Select "<tr><td>" & f(0) & "</td><td>" & Format(Val(f(5)) * amount, "0.00") & "</td></tr>"
        Return "<html><body><h1>Price search</h1><table><tr><th>Seller</th><th>Price</th></tr>" &
            String.Join("", offers) & "</table></body></html>"
    End Function
End Module

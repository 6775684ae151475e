' Stand-in for the quote (download.finance.yahoo.com), chart (ichart/chart.finance.yahoo.com and
' their alternates), news (finance.yahoo.com/rss/headline) and update (update.stockupdates.example)
' servers. An HTTP proxy on 127.0.0.1 only (a TcpListener: Mono's HttpListener refuses proxy
' requests for other hosts unless it listens on all addresses), answering from the data files
' beside it (or in the folder given): quotes.csv, news.txt, version.txt.
' Usage: mono StandInServer.exe [port, default 8181] [data folder]
Imports System.Drawing
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml

Module Program

    Private DataDir As String = AppDomain.CurrentDomain.BaseDirectory

    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8181)
        If args.Length > 1 Then DataDir = args(1)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("StandInServer on 127.0.0.1:" & port)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(client))
        Loop
    End Sub

    ' Reads the request line and headers, answers with HTTP/1.0 and closes the connection.
    Private Sub Serve(ByVal client As TcpClient)
        Try
            Using c As TcpClient = client, stream As NetworkStream = c.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim parts As String() = reader.ReadLine().Split(" "c)
                Do While reader.ReadLine() <> ""
                Loop
                Console.WriteLine(parts(1))
                Dim url As Uri = If(parts(1).StartsWith("/"), New Uri("http://127.0.0.1" & parts(1)), New Uri(parts(1)))
                Dim type As String = "text/plain"
                Dim body As Byte() = Answer(url, type)
                Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Type: " & type & vbCrLf & _
                    "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    Private Function Answer(ByVal url As Uri, ByRef type As String) As Byte()
        Dim q As New Dictionary(Of String, String)
        For Each pair As String In url.Query.TrimStart("?"c).Split("&"c)
            Dim kv As String() = pair.Split(New Char() {"="c}, 2)
            If kv.Length = 2 Then q(kv(0)) = kv(1)
        Next
        Dim path As String = Uri.UnescapeDataString(url.AbsolutePath)
        Dim s As String = If(q.ContainsKey("s"), Uri.UnescapeDataString(q("s")), "")
        Dim m As Match = Regex.Match(path, "^/c/(\w+)/[^/]*/(.+)$")
        If path = "/d/quotes.csv" Then
            Return Encoding.UTF8.GetBytes(Quotes(s.Split("+"c), If(q.ContainsKey("f"), q("f"), "")))
        ElseIf path = "/b" OrElse path = "/w" Then
            Return Chart(s, If(path = "/b", "1d", "5d"), type)
        ElseIf m.Success Then
            Return Chart(m.Groups(2).Value, m.Groups(1).Value, type)
        ElseIf path = "/rss/headline" Then
            type = "application/rss+xml; charset=utf-8"
            Return News(s)
        ElseIf path = "/v2/version.html" Then
            type = "text/html"
            Return Encoding.ASCII.GetBytes("<html><body><p>String: " & DataLines("version.txt")(0) & "</p></body></html>")
        End If
        Return Encoding.ASCII.GetBytes("not found")
    End Function

    ' Lines of a data file, without empty lines and "#" comments.
    Private Function DataLines(ByVal name As String) As List(Of String)
        Return File.ReadAllLines(Path.Combine(DataDir, name)).Where(Function(l) l.Trim() <> "" AndAlso Not l.StartsWith("#")).ToList()
    End Function

    ' quotes.csv: symbol,name,last,prevclose,open,bid,ask,daysrange,yearrange,volume,target.
    Private Function Quote(ByVal symbol As String) As String()
        For Each l As String In DataLines("quotes.csv")
            Dim f As String() = l.Split(","c)
            If f(0).Trim().Equals(symbol, StringComparison.OrdinalIgnoreCase) Then Return f.Select(Function(x) x.Trim()).ToArray()
        Next
        Return Nothing
    End Function

    ' One line per symbol, one field per tag of f= in its order; strings quoted as Yahoo did.
    Private Function Quotes(ByVal symbols As String(), ByVal tags As String) As String
        ' Only these eleven tags are known, in the column order of quotes.csv. Any other tag in f=
        ' gives N/A in this stub, whereas the real quote server answered many more tags with data.
        Dim columns As String() = {"s", "n", "l1", "p", "o", "b", "a", "m", "w", "v", "t8"}
        Dim sb As New StringBuilder
        For Each symbol As String In symbols
            Dim f As String() = Quote(symbol)
            Dim fields As New List(Of String)
            For Each t As Match In Regex.Matches(tags, "[a-z]\d*")
                Dim i As Integer = Array.IndexOf(columns, t.Value)
                Dim v As String = If(i = 0, symbol.ToUpper(), If(i < 0 OrElse f Is Nothing, "N/A", f(i)))
                fields.Add(If(v <> "N/A" AndAlso "s n m w".Split(" "c).Contains(t.Value), """" & v & """", v))
            Next
            sb.Append(String.Join(",", fields) & vbCrLf)
        Next
        Return sb.ToString()
    End Function

    ' A line chart from the previous close to the last trade, with a walk seeded by symbol and
    ' range; a symbol not in quotes.csv gets a short text (under 1000 bytes).
    Private Function Chart(ByVal symbol As String, ByVal range As String, ByRef type As String) As Byte()
        Dim f As String() = Quote(symbol)
        Dim first, last As Double
        If f Is Nothing OrElse Not Double.TryParse(f(3), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, first) _
            OrElse Not Double.TryParse(f(2), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, last) Then
            Return Encoding.ASCII.GetBytes("no chart for " & symbol)
        End If
        ' The curve carries no price history. It is a random walk pinned to the previous close at
        ' the first point and to the last trade at the final point, since the noise term is zero
        ' when i is 0 or 60. The real chart servers drew recorded prices instead.
        Dim rnd As New Random((symbol.ToUpper() & range).GetHashCode())
        Dim n As Integer = 60
        Dim values(n) As Double
        For i As Integer = 0 To n
            values(i) = first + (last - first) * i / n + If(i = 0 Or i = n, 0, (rnd.NextDouble() - 0.5) * Math.Max(Math.Abs(last - first), last * 0.01))
        Next
        Dim lo As Double = values.Min(), hi As Double = values.Max()
        If hi = lo Then hi = lo + 1
        Using bmp As New Bitmap(320, 200), g As Graphics = Graphics.FromImage(bmp), ms As New MemoryStream
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            g.Clear(Color.White)
            Dim font As New Font(FontFamily.GenericSansSerif, 8)
            g.DrawString(symbol.ToUpper() & "  " & range, font, Brushes.Black, 4, 4)
            g.DrawString(hi.ToString("0.00"), font, Brushes.Gray, 4, 22)
            g.DrawString(lo.ToString("0.00"), font, Brushes.Gray, 4, 180)
            For y As Integer = 30 To 190 Step 40
                g.DrawLine(Pens.LightGray, 50, y, 315, y)
            Next
            Dim pts(n) As PointF
            For i As Integer = 0 To n
                pts(i) = New PointF(CSng(50 + 265 * i / n), CSng(190 - 160 * (values(i) - lo) / (hi - lo)))
            Next
            g.DrawLines(New Pen(If(last >= first, Color.Green, Color.Red), 2), pts)
            bmp.Save(ms, Imaging.ImageFormat.Png)
            type = "image/png"
            Return ms.ToArray()
        End Using
    End Function

    ' news.txt: symbol|title|description|pubDate|link.
    Private Function News(ByVal symbol As String) As Byte()
        Using ms As New MemoryStream, w As XmlWriter = XmlWriter.Create(ms, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
            w.WriteStartElement("rss")
            w.WriteAttributeString("version", "2.0")
            w.WriteStartElement("channel")
            w.WriteElementString("title", "Headlines for " & symbol.ToUpper())
            w.WriteElementString("link", "http://finance.yahoo.com/q?s=" & symbol)
            w.WriteElementString("description", "News for " & symbol.ToUpper())
            For Each l As String In DataLines("news.txt")
                Dim f As String() = l.Split("|"c)
                If f.Length < 5 OrElse Not f(0).Trim().Equals(symbol, StringComparison.OrdinalIgnoreCase) Then Continue For
                w.WriteStartElement("item")
                w.WriteElementString("title", f(1))
                w.WriteElementString("description", f(2))
                w.WriteElementString("pubDate", f(3))
                w.WriteElementString("link", f(4))
                w.WriteEndElement()
            Next
            w.WriteEndDocument()
            w.Flush()
            Return ms.ToArray()
        End Using
    End Function

End Module

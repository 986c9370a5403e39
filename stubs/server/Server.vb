' Stand-in for the three servers the program talks to, which can't be had here: the vendor's
' customer list (vendor.example), the vendor's rebrand site with its update files
' (rebrand.vendor.example) and the video feed API (gdata.youtube.com). The program reaches it as
' its http proxy, and it answers by the host of each request; any other host gets 404.
' Usage: server.exe [port] [site folder]. The site folder holds what the site publishes
' (tvchannels.xml, radiochannels.xml, v.txt, connect.gif, and tvradio.rar where it publishes one
' as it is) and the video catalogue (videos.txt).
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web

Module Server
    Private site As String

    Sub Main(args As String())
        Dim port As String = If(args.Length > 0, args(0), "8080")
        site = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "site"))
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://+:" & port & "/")
        listener.Start()
        Console.WriteLine("listening on port " & port & ", site " & site)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Answer(context.Request, context.Response)
            Catch ex As Exception
                Send(context.Response, 500, "text/plain", Encoding.UTF8.GetBytes(ex.Message))
            End Try
        Loop
    End Sub

    Private Sub Answer(request As HttpListenerRequest, response As HttpListenerResponse)
        Dim url As Uri = request.Url
        Dim query = HttpUtility.ParseQueryString(url.Query)
        Dim page As String = Nothing, file As String = Nothing, data As Byte() = Nothing
        Select Case url.Host & url.AbsolutePath
            ' The customer list is a licence check: it lists no customer as valid.
            Case "vendor.example/customers.txt"
                data = Encoding.UTF8.GetBytes("# customer list stand-in: no customer is listed as valid" & vbCrLf)
            Case "rebrand.vendor.example/"
                page = "<h1>Dont Pay TV</h1><p>TV and radio channels for your PC</p>"
            Case "rebrand.vendor.example/tvpc_url.php"
                page = "<p>Watch TV and radio on your PC</p>"
            Case "rebrand.vendor.example/banners.php"
                page = "<p>Banner space</p>"
            Case "rebrand.vendor.example/live_sports.php"
                page = "<h1>Live Sports</h1><p>No live events right now.</p>"
            Case "rebrand.vendor.example/dratero_ext.php"
                page = "<h1>Extras for " & HttpUtility.HtmlEncode(query("id")) & "</h1>"
            Case "rebrand.vendor.example/online/connect.gif"
                file = "connect.gif"
            Case "rebrand.vendor.example/update/v.txt"
                file = "v.txt"
            Case "rebrand.vendor.example/update/tvradio.rar"
                ' An archive the site publishes is sent as it is, else one is built from its lists.
                file = "tvradio.rar"
                If Not IO.File.Exists(Path.Combine(site, file)) Then data = Rar({"tvchannels.xml", "radiochannels.xml"})
            Case Else
                If url.Host = "gdata.youtube.com" AndAlso url.AbsolutePath.StartsWith("/feeds/api/") Then
                    data = Feed(url.AbsolutePath.Substring(11), query)
                End If
        End Select
        If page IsNot Nothing Then
            Send(response, 200, "text/html", Encoding.UTF8.GetBytes("<html><body>" & page & "</body></html>"))
        ElseIf file IsNot Nothing AndAlso IO.File.Exists(Path.Combine(site, file)) Then
            Send(response, 200, If(file.EndsWith(".gif"), "image/gif", "text/plain"), IO.File.ReadAllBytes(Path.Combine(site, file)))
        ElseIf data IsNot Nothing Then
            Send(response, 200, "application/octet-stream", data)
        Else
            Send(response, 404, "text/plain", Encoding.UTF8.GetBytes("Not found: " & url.ToString()))
        End If
    End Sub

    Private Sub Send(response As HttpListenerResponse, status As Integer, type As String, body As Byte())
        response.StatusCode = status
        response.ContentType = type
        response.ContentLength64 = body.Length
        response.OutputStream.Write(body, 0, body.Length)
        response.Close()
    End Sub

    ''' <summary>
    ''' An Atom feed from the catalogue: standardfeeds/top_rated, top_favorites and most_viewed
    ''' order it; videos?vq=words and videos/-/word/word keep the entries holding every word in
    ''' their title or keywords. start-index and max-results pick the page. Each URL of a video
    ''' gets a media:content, Flash for http and the mobile format for rtsp; its media:title follows
    ''' the first of them.
    ''' </summary>
    Private Function Feed(api As String, query As Specialized.NameValueCollection) As Byte()
        ' Columns: title, URLs (split by spaces), keywords, rating, favourites, views.
        Dim videos = IO.File.ReadAllLines(Path.Combine(site, "videos.txt")).Where(Function(l) l <> "").Select(Function(l) l.Split(ControlChars.Tab))
        Dim words As String() = {}
        If api = "videos" Then
            words = If(query("vq"), "").Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        ElseIf api.StartsWith("videos/-/") Then
            words = api.Substring(9).Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
        Else
            Dim column As Integer = Array.IndexOf({"standardfeeds/top_rated", "standardfeeds/top_favorites", "standardfeeds/most_viewed"}, api)
            If column < 0 Then Return Nothing
            videos = videos.OrderByDescending(Function(v) Double.Parse(v(3 + column), System.Globalization.CultureInfo.InvariantCulture))
        End If
        videos = videos.Where(Function(v) words.All(Function(w) (v(0) & " " & v(2)).IndexOf(w, StringComparison.OrdinalIgnoreCase) >= 0))
        videos = videos.Skip(CInt(If(query("start-index"), "1")) - 1).Take(CInt(If(query("max-results"), "25")))

        Dim output As New MemoryStream
        Using writer = Xml.XmlWriter.Create(output, New Xml.XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
            Const atom As String = "http://www.w3.org/2005/Atom", media As String = "http://search.yahoo.com/mrss/"
            writer.WriteStartElement("feed", atom)
            writer.WriteAttributeString("xmlns", "media", Nothing, media)
            writer.WriteElementString("title", atom, api)
            For Each v In videos
                writer.WriteStartElement("entry", atom)
                writer.WriteElementString("title", atom, v(0))
                writer.WriteStartElement("group", media)
                Dim urls As String() = v(1).Split(" "c)
                For i As Integer = 0 To urls.Length - 1
                    writer.WriteStartElement("content", media)
                    writer.WriteAttributeString("url", urls(i))
                    writer.WriteAttributeString("type", If(urls(i).StartsWith("rtsp:"), "video/3gpp", "application/x-shockwave-flash"))
                    writer.WriteEndElement()
                    If i = 0 Then writer.WriteElementString("title", media, v(0))
                Next
                writer.WriteEndElement()
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
        End Using
        Return output.ToArray()
    End Function

    ''' <summary>A RAR 4.x archive holding the site's files as stored (uncompressed) entries.</summary>
    Private Function Rar(files As String()) As Byte()
        Dim output As New MemoryStream
        output.Write({&H52, &H61, &H72, &H21, &H1A, &H7, 0}, 0, 7)
        Block(output, &H73, 0, New Byte(5) {})
        For Each name In files
            Dim data As Byte() = IO.File.ReadAllBytes(Path.Combine(site, name))
            Dim time As Date = IO.File.GetLastWriteTime(Path.Combine(site, name))
            Dim header As New BinaryWriter(New MemoryStream)
            header.Write(data.Length) ' packed size
            header.Write(data.Length) ' unpacked size
            header.Write(CByte(0)) ' host OS: MS-DOS
            header.Write(BitConverter.ToUInt32(IO.Hashing.Crc32.Hash(data), 0))
            header.Write(((time.Year - 1980) << 25) Or (time.Month << 21) Or (time.Day << 16) Or (time.Hour << 11) Or (time.Minute << 5) Or (time.Second \ 2))
            header.Write(CByte(20)) ' version needed to unpack
            header.Write(CByte(&H30)) ' method: stored
            header.Write(CShort(name.Length))
            header.Write(&H20) ' attributes: archive
            header.Write(Encoding.ASCII.GetBytes(name))
            Block(output, &H74, &H8000, CType(header.BaseStream, MemoryStream).ToArray())
            output.Write(data, 0, data.Length)
        Next
        Block(output, &H7B, 0, {})
        Return output.ToArray()
    End Function

    ''' <summary>Writes a block header: its CRC is the low 16 bits of the CRC32 of the header from its type on.</summary>
    Private Sub Block(output As Stream, type As Byte, flags As Integer, body As Byte())
        Dim header As New List(Of Byte) From {type, CByte(flags And &HFF), CByte(flags >> 8), CByte((body.Length + 7) And &HFF), CByte((body.Length + 7) >> 8)}
        header.AddRange(body)
        Dim crc As Byte() = IO.Hashing.Crc32.Hash(header.ToArray())
        output.Write(crc, 0, 2)
        output.Write(header.ToArray(), 0, header.Count)
    End Sub
End Module

' Stand-in for the law-data site law.e-gov.go.jp, which can't be reached here: an HTTP server that the program
' reaches through http_proxy=http://127.0.0.1:<port> (port from the command line, default 8089). Mono's
' HttpListener takes proxy requests (absolute URIs of another host) only with a * prefix, which listens on every
' address, so it answers only callers on this machine. It serves its sample laws in laws\ (UTF-8 source, sent as
' Shift_JIS; laws\*.htm in force, announce\ not yet in force, haishi\ repealed): the name search
' cgi-bin/idxsearch.cgi, index pages cgi-bin/idxselect.cgi and full texts under htmldata/, announce/, haishi/.
' Anything else gets 404.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web

Module LawSite
    Const Site As String = "http://law.e-gov.go.jp"
    ReadOnly Sjis As Encoding = Encoding.GetEncoding("Shift_JIS")
    ReadOnly Laws As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "laws")

    Sub Main(args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://*:" & If(args.Length > 0, args(0), "8089") & "/")
        listener.Start()
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Dim html As String = If(ctx.Request.Url.Host = "law.e-gov.go.jp" AndAlso IPAddress.IsLoopback(ctx.Request.RemoteEndPoint.Address), Answer(ctx.Request.Url), Nothing)
            If html Is Nothing Then
                ctx.Response.StatusCode = 404
            Else
                Dim bytes As Byte() = Sjis.GetBytes(html)
                ctx.Response.ContentType = "text/html; charset=Shift_JIS"
                ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            End If
            ctx.Response.Close()
        Loop
    End Sub

    Private Function Answer(url As Uri) As String
        Dim p As String = url.AbsolutePath
        Dim m As Match = Regex.Match(p, "^/(?:htmldata/\w+/(\w+?)(?:_IDX)?|(announce|haishi)/(\w+))\.html$")
        If m.Success Then Return Read(Path.Combine(Laws, m.Groups(2).Value, m.Groups(1).Value & m.Groups(3).Value & ".htm"))
        Dim q As Specialized.NameValueCollection = HttpUtility.ParseQueryString(url.Query, Sjis)
        If p = "/cgi-bin/idxsearch.cgi" Then
            Dim name As String = If(q("H_NAME"), "")
            Dim found As New StringBuilder
            For Each f As String In Directory.GetFiles(Laws, "*.htm", SearchOption.AllDirectories)
                Dim title As String = TitleOf(Read(f))
                If title.Contains(name) Then found.Append("<a href=""" & IndexUrl(f) & """>" & title & "</a><br>" & vbLf)
            Next
            Return Page("法令名検索結果", "「" & HttpUtility.HtmlEncode(name) & "」" &
                If(found.Length = 0, "を含む法令は見つかりませんでした。", "を含む法令<br>" & vbLf & found.ToString()))
        ElseIf p.StartsWith("/cgi-bin/idxselect") AndAlso Regex.IsMatch(If(q("H_FILE_NAME"), ""), "^\w+$") Then
            Dim code As String = q("H_FILE_NAME")
            Dim law As String = Read(Path.Combine(Laws, code & ".htm"))
            If law Is Nothing Then Return Nothing
            Dim data As String = Site & "/htmldata/" & code.Substring(0, 3) & "/" & code
            Return Page(TitleOf(law), "<b>" & TitleOf(law) & "</b><br>" & vbLf & "<a href=""" & data & "_IDX.html"">目次</a>　<a href=""" & data & ".html"">本文</a>")
        End If
        Return Nothing
    End Function

    Private Function IndexUrl(file As String) As String
        Dim code As String = Path.GetFileNameWithoutExtension(file)
        Dim kind As String = Path.GetFileName(Path.GetDirectoryName(file))
        If kind = "laws" Then Return Site & "/cgi-bin/idxselect.cgi?H_FILE_NAME=" & code
        Return Site & "/" & kind & "/" & code & ".html"
    End Function

    Private Function Read(file As String) As String
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file, Encoding.UTF8), Nothing)
    End Function

    Private Function TitleOf(html As String) As String
        Return Regex.Match(html, "<title>(.*?)</title>", RegexOptions.IgnoreCase).Groups(1).Value
    End Function

    Private Function Page(title As String, body As String) As String
        Return "<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=Shift_JIS""><title>" & title &
            "</title></head><body>" & body & "</body></html>"
    End Function
End Module

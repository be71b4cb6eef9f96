' Stand-in for the vendor's version/revocation server and open-codes server, for local runs and tests.
' Usage: mono stubserver.exe <dataFolder> [versionPort=8011] [codesPort=8180]
'   versionPort: GET /softupdate/sfvsion.htm, /softupdate/regblack.htm (files from <dataFolder>/softupdate/)
'   codesPort:   GET /capi/openCodes/<code>.json?size=N (draws from <dataFolder>/draws/<code>.txt,
'                one "期号 开奖号" a line, oldest first, '#' lines skipped; answered newest first)
Imports System.IO
Imports System.Net
Imports System.Text

Module Program
    Private dataDir As String

    Sub Main(args As String())
        dataDir = If(args.Length > 0, args(0), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", ".."))
        dataDir = Path.GetFullPath(dataDir)
        Dim versionPort = If(args.Length > 1, Integer.Parse(args(1)), 8011)
        Dim codesPort = If(args.Length > 2, Integer.Parse(args(2)), 8180)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & versionPort & "/")
        listener.Prefixes.Add("http://127.0.0.1:" & codesPort & "/")
        listener.Start()
        Console.WriteLine("stubserver listening on http://127.0.0.1:" & versionPort & "/ and http://127.0.0.1:" & codesPort & "/ (data " & dataDir & ")")
        Do
            Dim ctx = listener.GetContext()
            Try
                Handle(ctx, versionPort, codesPort)
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
                Try : Send(ctx, 500, "text/plain; charset=utf-8", "error") : Catch : End Try
            End Try
        Loop
    End Sub

    Private Sub Handle(ctx As HttpListenerContext, versionPort As Integer, codesPort As Integer)
        Dim req = ctx.Request
        Dim p = req.Url.AbsolutePath
        Dim port = req.LocalEndPoint.Port
        If req.HttpMethod <> "GET" Then Send(ctx, 405, "text/plain; charset=utf-8", "method not allowed") : Return
        If port = versionPort AndAlso (p = "/softupdate/sfvsion.htm" OrElse p = "/softupdate/regblack.htm") Then
            Dim f = Path.Combine(dataDir, "softupdate", Path.GetFileName(p))
            If File.Exists(f) Then Send(ctx, 200, "text/html; charset=utf-8", File.ReadAllText(f, Encoding.UTF8)) : Return
        ElseIf port = codesPort AndAlso p.StartsWith("/capi/openCodes/") AndAlso p.EndsWith(".json") Then
            Dim code = p.Substring(16, p.Length - 21)
            Dim f = Path.Combine(dataDir, "draws", code & ".txt")
            If code <> "" AndAlso code.IndexOfAny("/\.".ToCharArray()) < 0 AndAlso File.Exists(f) Then
                Send(ctx, 200, "application/json; charset=utf-8", DrawsJson(f, req.QueryString("size")))
                Return
            End If
        End If
        Send(ctx, 404, "text/plain; charset=utf-8", "not found")
    End Sub

    Private Function DrawsJson(file As String, sizeText As String) As String
        Dim draws As New List(Of String())
        For Each line In IO.File.ReadAllLines(file, Encoding.UTF8)
            Dim parts = line.Split(New Char() {" "c, ChrW(9)}, StringSplitOptions.RemoveEmptyEntries)
            If parts.Length >= 2 AndAlso Not line.StartsWith("#") Then draws.Add(parts)
        Next
        Dim size As Integer
        If Not Integer.TryParse(sizeText, size) OrElse size < 1 OrElse size > draws.Count Then size = draws.Count
        Dim sb As New StringBuilder("{""data"":[")
        For i = draws.Count - 1 To draws.Count - size Step -1
            If i < draws.Count - 1 Then sb.Append(",")
            Dim digits = String.Join(",", draws(i)(1).ToCharArray().Select(Function(c) c.ToString()))
            sb.Append("{""expect"":""" & draws(i)(0) & """,""opencode"":""" & digits & """}")
        Next
        Return sb.Append("]}").ToString()
    End Function

    Private Sub Send(ctx As HttpListenerContext, status As Integer, contentType As String, body As String)
        Dim bytes = New UTF8Encoding(False).GetBytes(body)
        ctx.Response.StatusCode = status
        ctx.Response.ContentType = contentType
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.OutputStream.Close()
    End Sub
End Module

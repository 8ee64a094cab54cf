' Stand-in for VirusTotal's public API (version 2), which cannot be reached from here. An
' HttpListener on 127.0.0.1 answers file/scan and file/report in the service's JSON shape; its
' engines examine the uploaded bytes, each with a rule of its own. A missing or wrong key gets the
' service's refusal (403), an unknown id response_code 0.
' Usage: mono VirusTotal.Stub.exe <port> <apikey>
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web.Script.Serialization

Public Module VirusTotalService

    Private Const Eicar As String = "X5O!P%@AP[4\PZX54(P^)7CC)7}$EICAR-STANDARD-ANTIVIRUS-TEST-FILE!$H+H*"
    Private ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

    ''' <summary>Each engine's rule gives its verdict on the file's bytes, or Nothing for clean.</summary>
    Private ReadOnly Engines As New Dictionary(Of String, Func(Of String, String)) From {
        {"EicarScan", Function(bytes) If(bytes.Contains(Eicar), "EICAR-Test-File", Nothing)},
        {"StrictEicar", Function(bytes) If(bytes.StartsWith(Eicar), "Eicar.Test.File", Nothing)},
        {"ScriptGuard", Function(bytes) If(bytes.IndexOf("Invoke-Expression", StringComparison.OrdinalIgnoreCase) >= 0, "PS.Downloader", Nothing)},
        {"PackWatch", Function(bytes) If(bytes.Contains("UPX!"), "Packed.UPX", Nothing)}}

    Private ReadOnly Reports As New Dictionary(Of String, Dictionary(Of String, Object))

    Sub Main(args As String())
        Start(Integer.Parse(args(0)), args(1))
        Console.WriteLine("VirusTotal stand-in listening on 127.0.0.1:" & args(0))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Starts answering on 127.0.0.1:port for the given key; Stop the listener to end.</summary>
    Public Function Start(port As Integer, apiKey As String) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Dim worker As New Threading.Thread(Sub() Serve(listener, apiKey)) With {.IsBackground = True}
        worker.Start()
        Return listener
    End Function

    Private Sub Serve(listener As HttpListener, apiKey As String)
        ' Requests are answered one after another on this single thread, and none is refused for
        ' its rate, unlike the public API, which limits each key to four requests a minute.
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                Return
            End Try
            Dim fields As Dictionary(Of String, String) = ReadFields(context.Request)
            Dim answer As Dictionary(Of String, Object) = Nothing
            If Not fields.ContainsKey("apikey") OrElse fields("apikey") <> apiKey Then
                context.Response.StatusCode = 403
            ElseIf context.Request.Url.AbsolutePath.EndsWith("/file/scan") AndAlso fields.ContainsKey("file") Then
                answer = Scan(Latin1.GetBytes(fields("file")))
            ElseIf context.Request.Url.AbsolutePath.EndsWith("/file/report") Then
                SyncLock Reports
                    ' Only a scan_id finds a report here, while the service's file/report also
                    ' accepts the file's MD5, SHA-1 or SHA-256 as the resource.
                    If Not Reports.TryGetValue(If(fields.ContainsKey("resource"), fields("resource"), ""), answer) Then
                        answer = New Dictionary(Of String, Object) From {{"response_code", 0}, {"resource", fields("resource")}, {"verbose_msg", "The requested resource is not among the finished, queued or pending scans"}}
                    End If
                End SyncLock
            Else
                context.Response.StatusCode = 404
            End If
            If answer IsNot Nothing Then
                Dim json As Byte() = Encoding.UTF8.GetBytes(New JavaScriptSerializer().Serialize(answer))
                context.Response.ContentType = "application/json"
                context.Response.OutputStream.Write(json, 0, json.Length)
            End If
            context.Response.Close()
        End While
    End Sub

    ''' <summary>Runs every engine on the file, keeps the report and answers as file/scan does.</summary>
    Private Function Scan(file As Byte()) As Dictionary(Of String, Object)
        Dim digest As String = Hex(SHA256.Create().ComputeHash(file))
        Dim scanned As Long = DateTimeOffset.UtcNow.ToUnixTimeSeconds()
        Dim scanId As String = digest & "-" & scanned
        Dim permalink As String = "https://www.virustotal.com/file/" & digest & "/analysis/" & scanned & "/"
        Dim text As String = Latin1.GetString(file)
        Dim scans As New Dictionary(Of String, Object)
        For Each engine As KeyValuePair(Of String, Func(Of String, String)) In Engines
            Dim verdict As String = engine.Value(text)
            scans(engine.Key) = New Dictionary(Of String, Object) From {{"detected", verdict IsNot Nothing}, {"version", "1.0"}, {"result", verdict}, {"update", DateTime.UtcNow.ToString("yyyyMMdd")}}
        Next
        Dim hashes As New Dictionary(Of String, Object) From {{"scan_id", scanId}, {"resource", digest}, {"sha256", digest}, {"sha1", Hex(SHA1.Create().ComputeHash(file))}, {"md5", Hex(MD5.Create().ComputeHash(file))}, {"permalink", permalink}}
        Dim report As New Dictionary(Of String, Object)(hashes) From {{"response_code", 1}, {"verbose_msg", "Scan finished, information embedded"}, {"scan_date", DateTime.UtcNow.ToString("yyyy-MM-dd HH:mm:ss")}, {"positives", scans.Values.Where(Function(s) s("detected")).Count()}, {"total", scans.Count}, {"scans", scans}}
        SyncLock Reports
            ' The finished report is stored at once, so file/report answers with response_code 1
            ' right after the upload. The service instead answers -2 while a fresh scan is still
            ' queued.
            Reports(scanId) = report
        End SyncLock
        Return New Dictionary(Of String, Object)(hashes) From {{"response_code", 1}, {"verbose_msg", "Scan request successfully queued, come back later for the report"}}
    End Function

    ''' <summary>The request's fields: its query, and the parts of a multipart/form-data body (file
    ''' bytes kept one char a byte).</summary>
    Private Function ReadFields(request As HttpListenerRequest) As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        For Each key As String In request.QueryString.AllKeys.Where(Function(k) k IsNot Nothing)
            fields(key) = request.QueryString(key)
        Next
        Dim boundary As Match = Regex.Match(If(request.ContentType, ""), "boundary=""?([^"";]+)")
        If Not boundary.Success Then Return fields
        Dim body As String
        Using reader As New IO.StreamReader(request.InputStream, Latin1)
            body = reader.ReadToEnd()
        End Using
        For Each part As String In body.Split({"--" & boundary.Groups(1).Value}, StringSplitOptions.None)
            Dim headerEnd As Integer = part.IndexOf(vbCrLf & vbCrLf)
            Dim name As Match = Regex.Match(part, "name=""?([^"";\r\n]+)")
            If headerEnd < 0 OrElse Not name.Success Then Continue For
            Dim value As String = part.Substring(headerEnd + 4)
            fields(name.Groups(1).Value) = If(value.EndsWith(vbCrLf), value.Substring(0, value.Length - 2), value)
        Next
        Return fields
    End Function

    Private Function Hex(hash As Byte()) As String
        Return String.Concat(hash.Select(Function(b) b.ToString("x2")))
    End Function

End Module

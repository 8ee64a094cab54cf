Imports System.Net.Http
Imports System.Web.Script.Serialization

''' <summary>
''' Uploads files to VirusTotal and reads their reports through its public API (version 2), at
''' the address in My.Settings.VTApiAddress.
''' </summary>
Public Class VirusTotal_Scan

    Private ReadOnly apiKey As String

    Public Sub New(ByVal apiKey As String)
        Me.apiKey = apiKey
    End Sub

    ''' <summary>
    ''' Sends the file to file/scan and returns the id of its scan.
    ''' </summary>
    Public Function ScanFile(ByVal file As String) As String
        Using client As New HttpClient, form As New MultipartFormDataContent
            form.Add(New StringContent(apiKey), "apikey")
            form.Add(New ByteArrayContent(IO.File.ReadAllBytes(file)), "file", IO.Path.GetFileName(file))
            Return Answer(client.PostAsync(My.Settings.VTApiAddress & "file/scan", form).GetAwaiter().GetResult())("scan_id")
        End Using
    End Function

    ''' <summary>
    ''' Reads the report of a scan from file/report: the id of the scan, then the name of each
    ''' engine that flagged the file.
    ''' </summary>
    Public Function GetResults(ByVal scanId As String) As String()
        Using client As New HttpClient
            Dim report As Dictionary(Of String, Object) = Answer(client.GetAsync(My.Settings.VTApiAddress & "file/report?apikey=" & Uri.EscapeDataString(apiKey) & "&resource=" & Uri.EscapeDataString(scanId)).GetAwaiter().GetResult())
            Dim scans As Dictionary(Of String, Object) = report("scans")
            Return {scanId}.Concat(From engine In scans Where engine.Value("detected") Select engine.Key).ToArray()
        End Using
    End Function

    ''' <summary>
    ''' The service's JSON answer; a refused request (such as a wrong key) or a response code
    ''' other than 1 (unknown or still queued) throws.
    ''' </summary>
    Private Shared Function Answer(ByVal response As HttpResponseMessage) As Dictionary(Of String, Object)
        response.EnsureSuccessStatusCode()
        Dim json As Dictionary(Of String, Object) = New JavaScriptSerializer().Deserialize(Of Dictionary(Of String, Object))(response.Content.ReadAsStringAsync().GetAwaiter().GetResult())
        If json("response_code") <> 1 Then Throw New InvalidOperationException(json("verbose_msg"))
        Return json
    End Function

End Class

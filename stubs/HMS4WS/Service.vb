' Stand-in for the HMS4WS update service, which can't be had here. It listens on localhost and
' answers from a folder laid out as <ProductCode>/<update file name>, read at every call:
'   POST /HMS4WS/HMS4WS.asmx  SOAP 1.1, document/literal wrapped in http://tempuri.org/, for
'                             ReturnLatestVersionNo and ReturnLatestVersionLink; any other
'                             operation gets a SOAP fault.
'   GET /<ProductCode>/<file> the file's bytes, or 404.
' Usage: HMS4WS.exe <port> <folder>
Imports System.IO
Imports System.Net
Imports <xmlns:soap="http://schemas.xmlsoap.org/soap/envelope/">

''' <summary>
''' Start opens an HttpListener and a background thread that accepts requests until GetContext
''' throws, as it does once the returned listener is closed, and hands each request to the thread
''' pool. Handle sends SOAP posts to Answer and looks everything else up as a file, closing the
''' response on success and aborting it on any exception. Main starts the service and then blocks
''' forever, because the background accept thread alone would not keep the process alive.
''' </summary>
Public Module Service
    Private ReadOnly ServiceNamespace As XNamespace = "http://tempuri.org/"
    ' The update file name as src/modstartup.vb builds it from a version.
    Private Const UpdatePrefix As String = "HerdMasterUpdate_"
    Private Const UpdateExtension As String = ".zip"

    Sub Main(ByVal args() As String)
        Start(CInt(args(0)), args(1))
        Console.WriteLine("HMS4WS stand-in on http://localhost:" & args(0) & "/HMS4WS/HMS4WS.asmx serving " & args(1))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Function Start(ByVal port As Integer, ByVal folder As String) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://localhost:" & port & "/")
        listener.Start()
        Dim accept As New Threading.Thread(
            Sub()
                While listener.IsListening
                    Dim context As HttpListenerContext
                    Try
                        context = listener.GetContext()
                    Catch ex As Exception
                        Exit While
                    End Try
                    Threading.ThreadPool.QueueUserWorkItem(Sub() Handle(context, folder))
                End While
            End Sub)
        accept.IsBackground = True
        accept.Start()
        Return listener
    End Function

    Private Sub Handle(ByVal context As HttpListenerContext, ByVal folder As String)
        Try
            If context.Request.HttpMethod = "POST" AndAlso context.Request.Url.AbsolutePath = "/HMS4WS/HMS4WS.asmx" Then
                Answer(context, folder)
            Else
                Dim file As String = Path.Combine(folder, Uri.UnescapeDataString(context.Request.Url.AbsolutePath).TrimStart("/"c))
                If IO.File.Exists(file) Then
                    context.Response.ContentLength64 = New FileInfo(file).Length
                    Using content As FileStream = IO.File.OpenRead(file)
                        content.CopyTo(context.Response.OutputStream)
                    End Using
                Else
                    context.Response.StatusCode = 404
                End If
            End If
            context.Response.Close()
        Catch ex As Exception
            context.Response.Abort()
        End Try
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext, ByVal folder As String)
        Dim operation As XElement = XDocument.Load(context.Request.InputStream).<soap:Envelope>.<soap:Body>.Elements().First()
        Dim name As String = operation.Name.LocalName
        Dim productCode As String = Argument(operation, "ProductCode")
        Dim productFolder As String = Path.Combine(folder, productCode)
        Dim result As String
        Select Case name
            Case "ReturnLatestVersionNo"
                result = LatestVersion(productFolder)
            Case "ReturnLatestVersionLink"
                Dim file As String = Argument(operation, "UpdateFileName")
                If IO.File.Exists(Path.Combine(productFolder, file)) Then
                    result = New Uri(context.Request.Url, "/" & Uri.EscapeDataString(productCode) & "/" & Uri.EscapeDataString(file)).AbsoluteUri
                Else
                    result = ""
                End If
            Case Else
                context.Response.StatusCode = 500
                Send(context, <soap:Fault><faultcode>soap:Client</faultcode><faultstring><%= name %> is not served by the HMS4WS stand-in</faultstring><detail/></soap:Fault>)
                Return
        End Select
        Send(context, New XElement(ServiceNamespace + (name & "Response"), New XElement(ServiceNamespace + (name & "Result"), result)))
    End Sub

    Private Function Argument(ByVal operation As XElement, ByVal parameter As String) As String
        Dim value As XElement = operation.Element(ServiceNamespace + parameter)
        Return If(value Is Nothing, "", value.Value)
    End Function

    ' The highest version among the update files in the folder, as written in the file name;
    ' empty when there is none.
    Private Function LatestVersion(ByVal productFolder As String) As String
        If Not Directory.Exists(productFolder) Then Return ""
        Dim latest As String = ""
        Dim highest As Version = Nothing
        For Each file As String In Directory.GetFiles(productFolder, UpdatePrefix & "*" & UpdateExtension)
            Dim text As String = Path.GetFileName(file)
            text = text.Substring(UpdatePrefix.Length, text.Length - UpdatePrefix.Length - UpdateExtension.Length)
            Dim candidate As Version = Nothing
            If Version.TryParse(text, candidate) AndAlso (highest Is Nothing OrElse candidate > highest) Then
                latest = text
                highest = candidate
            End If
        Next
        Return latest
    End Function

    Private Sub Send(ByVal context As HttpListenerContext, ByVal content As XElement)
        Dim envelope As XDocument = <?xml version="1.0" encoding="utf-8"?>
                                    <soap:Envelope><soap:Body><%= content %></soap:Body></soap:Envelope>
        Dim bytes() As Byte = Text.Encoding.UTF8.GetBytes(envelope.Declaration.ToString() & envelope.ToString(SaveOptions.DisableFormatting))
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = bytes.Length
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
    End Sub
End Module

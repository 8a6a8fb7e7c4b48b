' Stand-in for the hybrid-mail provider: serves its SOAP services and its update server on 127.0.0.1 until the process is ended.
Imports System.Globalization
Imports System.Net
Imports System.Threading

''' <summary>
''' mono ProviderServer.exe --port N --account user:password[:balance] [--account ...] [--store DIR]
'''                         [--update-version V [--update-required]] [--update-setup FILE]
''' BriefManagerSoap answers at http://127.0.0.1:N/BriefManager, httpSignSoap at
''' http://127.0.0.1:N/httpSign (both basicHttpBinding), the update server at
''' http://localhost:N/update/ (UpdateInfo.xml and Setup.exe). A balance defaults to 100.00 EUR;
''' received files go to DIR/jobid/ (DIR defaults to the temp folder's ProviderServer). Without
''' --update-version the update server offers version 0.0.0.0, so no update is found.
''' </summary>
Public Module Program

    Public Function Main(args As String()) As Integer
        Dim port As Integer = 0
        Dim accounts As New Dictionary(Of String, Account)
        Dim store = Path.Combine(Path.GetTempPath(), "ProviderServer")
        Dim version = "0.0.0.0", required = False, setup As String = Nothing
        Try
            Dim i = 0
            While i < args.Length
                Select Case args(i)
                    Case "--port" : i += 1 : port = Integer.Parse(args(i))
                    Case "--account"
                        i += 1
                        Dim parts = args(i).Split(":"c)
                        accounts(parts(0)) = New Account With {.Username = parts(0), .Password = parts(1), .Balance = If(parts.Length > 2, Double.Parse(parts(2), CultureInfo.InvariantCulture), 100.0)}
                    Case "--store" : i += 1 : store = args(i)
                    Case "--update-version" : i += 1 : version = New Version(args(i)).ToString()
                    Case "--update-required" : required = True
                    Case "--update-setup" : i += 1 : setup = Path.GetFullPath(args(i))
                    Case Else : Throw New ArgumentException(args(i))
                End Select
                i += 1
            End While
            If port <= 0 OrElse accounts.Count = 0 Then Throw New ArgumentException("--port and --account are needed")
        Catch ex As Exception
            Console.Error.WriteLine("usage: ProviderServer.exe --port N --account user:password[:balance] [--account ...] [--store DIR] [--update-version V [--update-required]] [--update-setup FILE] ({0})", ex.Message)
            Return 2
        End Try

        ' Exact: listen on 127.0.0.1 alone, not on every address.
        Dim binding As New BasicHttpBinding With {.HostNameComparisonMode = HostNameComparisonMode.Exact, .MaxReceivedMessageSize = Integer.MaxValue, .MaxBufferSize = Integer.MaxValue, .ReaderQuotas = Xml.XmlDictionaryReaderQuotas.Max}
        ' One host per contract: Mono answers only the first endpoint of a host.
        Dim provider As New Provider(accounts, store)
        For Each service In {New With {.Contract = GetType(IBriefManager), .Path = "BriefManager"}, New With {.Contract = GetType(IHttpSign), .Path = "httpSign"}}
            Dim host As New ServiceHost(provider, New Uri(String.Format("http://127.0.0.1:{0}/{1}", port, service.Path)))
            host.AddServiceEndpoint(service.Contract, binding, "")
            ' The help page would listen on every address (and so take the port from the update server).
            host.Description.Behaviors.Find(Of Description.ServiceDebugBehavior)().HttpHelpPageEnabled = False
            host.Open()
        Next
        Dim update As New HttpListener
        update.Prefixes.Add(String.Format("http://localhost:{0}/update/", port))
        update.Prefixes.Add(String.Format("http://127.0.0.1:{0}/update/", port))
        update.Start()
        Dim server As New Thread(Sub() ServeUpdates(update, version, required, setup)) With {.IsBackground = True}
        server.Start()
        Console.WriteLine("ProviderServer: BriefManagerSoap http://127.0.0.1:{0}/BriefManager, httpSignSoap http://127.0.0.1:{0}/httpSign, update http://localhost:{0}/update/, accounts {1}, files in {2}", port, String.Join(", ", accounts.Keys), store)
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function

    ''' <summary>
    ''' Answers UpdateInfo.xml (as XmlService reads an UpdateInfo) and Setup.exe (the setup file's
    ''' bytes, 404 without one); anything else is 404.
    ''' </summary>
    Private Sub ServeUpdates(listener As HttpListener, version As String, required As Boolean, setup As String)
        While listener.IsListening
            Dim context = listener.GetContext()
            Try
                Dim name = context.Request.Url.AbsolutePath.Substring("/update/".Length)
                Dim body As Byte() = Nothing
                If name = "UpdateInfo.xml" Then
                    Dim size = If(setup IsNot Nothing AndAlso File.Exists(setup), New FileInfo(setup).Length, 0)
                    Dim release = If(setup IsNot Nothing AndAlso File.Exists(setup), File.GetLastWriteTime(setup), DateTime.Today)
                    Dim info As New XElement("UpdateInfo", New XElement("Version", version), New XElement("Required", required), New XElement("Release", release), New XElement("Size", size))
                    body = Text.Encoding.UTF8.GetBytes(info.ToString())
                ElseIf name = "Setup.exe" AndAlso setup IsNot Nothing AndAlso File.Exists(setup) Then
                    body = File.ReadAllBytes(setup)
                End If
                If body Is Nothing Then
                    context.Response.StatusCode = 404
                Else
                    context.Response.ContentLength64 = body.Length
                    context.Response.OutputStream.Write(body, 0, body.Length)
                End If
            Catch ex As Exception
                Console.Error.WriteLine(ex)
                context.Response.StatusCode = 500
            Finally
                context.Response.Close()
            End Try
        End While
    End Sub

End Module

' Stand-in for the LormeLio web services and download site, which cannot be had here; it is
' not the real server. Started as: mono StandInServer.exe PORT FOLDER. The programs reach it
' through http_proxy=http://127.0.0.1:PORT and keep their own addresses.
Module Program
    Private Const LormeLioNamespace As String = "http://LormeLio.com/"
    Private Const SoapNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private sFolder As String

    Sub Main(ByVal args() As String)
        sFolder = args(1)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://+:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Listening on port " & args(0) & ", serving " & sFolder)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Answer(context)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
                context.Response.StatusCode = 500
            End Try
            context.Response.Close()
        Loop
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim sPath As String = context.Request.Url.AbsolutePath
        If context.Request.HttpMethod = "GET" Then
            Dim sFile As String = Path.Combine(sFolder, Path.GetFileName(sPath))
            If Not sPath.StartsWith("/Update/") OrElse Not File.Exists(sFile) Then
                context.Response.StatusCode = 404
                Return
            End If
            Dim bytes() As Byte = File.ReadAllBytes(sFile)
            context.Response.ContentLength64 = bytes.Length
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            Return
        End If

        Dim request As New XmlDocument
        request.Load(context.Request.InputStream)
        Dim sMethod As String = context.Request.Headers("SOAPAction").Trim(""""c)
        sMethod = sMethod.Substring(sMethod.LastIndexOf("/"c) + 1)
        Dim result As Object
        Select Case sMethod
            Case "getAppLatestVersionList"
                result = LatestVersions()
            Case Else
                context.Response.StatusCode = 404
                Return
        End Select

        context.Response.ContentType = "text/xml; charset=utf-8"
        Using writer As XmlWriter = XmlWriter.Create(context.Response.OutputStream, New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False)})
            writer.WriteStartElement("soap", "Envelope", SoapNamespace)
            writer.WriteStartElement("Body", SoapNamespace)
            writer.WriteStartElement(sMethod & "Response", LormeLioNamespace)
            Dim root As New XmlRootAttribute(sMethod & "Result") With {.Namespace = LormeLioNamespace}
            Dim serializer As New XmlSerializer(result.GetType(), root)
            serializer.Serialize(writer, result)
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()
        End Using
    End Sub

    ''' <summary>
    ''' One row a file of the folder, read at the time of the call.
    ''' </summary>
    Private Function LatestVersions() As CheckUpdate.com.lormelio.ws.DataSetAppVersion.LatestAppVersionDataTable
        Dim table As New CheckUpdate.com.lormelio.ws.DataSetAppVersion.LatestAppVersionDataTable
        For Each info As FileInfo In New DirectoryInfo(sFolder).GetFiles()
            Dim ver As FileVersionInfo = FileVersionInfo.GetVersionInfo(info.FullName)
            table.AddLatestAppVersionRow(info.Name, info.Name, ver.FileMajorPart, ver.FileMinorPart, ver.FileBuildPart, ver.FilePrivatePart, info.FullName, info.LastWriteTime)
        Next
        Return table
    End Function
End Module

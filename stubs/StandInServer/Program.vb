' Stand-in for the LormeLio web services and download site, which cannot be had here; it is
' not the real server. Started as: mono StandInServer.exe PORT FOLDER. The programs reach it
' through http_proxy=http://127.0.0.1:PORT and keep their own addresses.
Module Program
    Private Const LormeLioNamespace As String = "http://LormeLio.com/"
    Private Const SoapNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private sFolder As String
    ' The items both item services store, while the server runs.
    Private ReadOnly store As New LormeLio.com.lormelio.ws.DataSetItemList.ItemListDataTable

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
        Dim sNamespace As String = LormeLioNamespace
        Dim result As Object
        Select Case Path.GetFileName(sPath) & "/" & sMethod
            Case "UpdateService.asmx/getAppLatestVersionList"
                result = LatestVersions()
            Case "UpdateItemsService.asmx/UpdateItem"
                result = StoreItem(Parameter(request, "sItem"), Parameter(request, "sRegID"), CBool(Parameter(request, "bDeleted")))
            Case "Service.asmx/GetItemList"
                result = ItemList(Parameter(request, "sRegID"), CBool(Parameter(request, "bDeleted")))
            Case "Service.asmx/UpdateItem"
                Dim root As New XmlRootAttribute("ItemTable") With {.Namespace = LormeLioNamespace}
                Dim serializer As New XmlSerializer(GetType(LormeLio.com.lormelio.ws.DataSetItemList.ItemListDataTable), root)
                Dim node As XmlNode = request.GetElementsByTagName("ItemTable", LormeLioNamespace)(0)
                For Each row As LormeLio.com.lormelio.ws.DataSetItemList.ItemListRow In CType(serializer.Deserialize(New XmlNodeReader(node)), LormeLio.com.lormelio.ws.DataSetItemList.ItemListDataTable)
                    StoreRow(row)
                Next
                result = True
            Case "checkRegInfo.asmx/ValidateRegInfo"
                ' A licence server: its stand-in refuses every registration.
                sNamespace = "http://service.example/"
                result = False
            Case Else
                context.Response.StatusCode = 404
                Return
        End Select

        context.Response.ContentType = "text/xml; charset=utf-8"
        Using writer As XmlWriter = XmlWriter.Create(context.Response.OutputStream, New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False)})
            writer.WriteStartElement("soap", "Envelope", SoapNamespace)
            writer.WriteStartElement("Body", SoapNamespace)
            writer.WriteStartElement(sMethod & "Response", sNamespace)
            Dim root As New XmlRootAttribute(sMethod & "Result") With {.Namespace = sNamespace}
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

    Private Function Parameter(ByVal request As XmlDocument, ByVal sName As String) As String
        Return request.GetElementsByTagName(sName, LormeLioNamespace)(0).InnerText
    End Function

    ''' <summary>
    ''' Adds the row to the store, in place of the stored row of the same ItemID.
    ''' </summary>
    Private Sub StoreRow(ByVal row As DataRow)
        Dim stored As DataRow = store.FindByItemID(CStr(row("ItemID")))
        If stored IsNot Nothing Then store.RemoveItemListRow(stored)
        If row.RowState = DataRowState.Detached Then store.Rows.Add(row) Else store.ImportRow(row)
    End Sub

    ''' <summary>
    ''' Stores the item of frmAdd's "&lt;root&gt;&lt;ToDoItem&gt;...&lt;/ToDoItem&gt;&lt;/root&gt;" text.
    ''' </summary>
    Private Function StoreItem(ByVal sItem As String, ByVal sRegID As String, ByVal bDeleted As Boolean) As String
        Dim item As New XmlDocument
        item.LoadXml(sItem)
        Dim fields As XmlNode = item.DocumentElement.SelectSingleNode("ToDoItem")
        Dim row As LormeLio.com.lormelio.ws.DataSetItemList.ItemListRow = store.NewItemListRow()
        For Each column As String In {"ItemID", "Title", "Content", "Important", "Processed", "StartTime", "EndTime", "LastUpdateTime"}
            If fields.SelectSingleNode(column) IsNot Nothing Then row(column) = fields.SelectSingleNode(column).InnerText
        Next
        If fields.SelectSingleNode("FromGroupUserID") IsNot Nothing Then row.FromAuthor = fields.SelectSingleNode("FromGroupUserID").InnerText
        If fields.SelectSingleNode("ToGroupUserID") IsNot Nothing Then row.ToReader = fields.SelectSingleNode("ToGroupUserID").InnerText
        row.RegID = sRegID
        row.Deleted = bDeleted
        StoreRow(row)
        Return row.ItemID
    End Function

    Private Function ItemList(ByVal sRegID As String, ByVal bDeleted As Boolean) As LormeLio.com.lormelio.ws.DataSetItemList.ItemListDataTable
        Dim table As New LormeLio.com.lormelio.ws.DataSetItemList.ItemListDataTable
        For Each row As LormeLio.com.lormelio.ws.DataSetItemList.ItemListRow In store
            If Not row.IsRegIDNull AndAlso row.RegID = sRegID AndAlso row.Deleted = bDeleted Then table.ImportRow(row)
        Next
        Return table
    End Function
End Module

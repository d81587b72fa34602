' Client-side SOAP proxy types for two web services. The first namespace holds event-argument
' classes that keep an invocation's result array, plus delegates for the handlers of GetItemList
' and UpdateItem completions. In the second namespace, checkRegInfo sends ValidateRegInfo to an
' endpoint read from application settings. It can either block for the Boolean reply or start an
' asynchronous call, whose callback wraps the outcome in ValidateRegInfoCompletedEventArgs and
' raises ValidateRegInfoCompleted. The shadowing Url and UseDefaultCredentials properties share a
' flag, so default credentials that were switched on for a localhost endpoint are switched off
' again when the client moves elsewhere, unless the caller set them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.lormelio.ws

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetItemListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw results array of the finished call; element 0 is the return value and is reached
        ''' only through Result.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DataSetItemList.ItemListDataTable
            Get
                ' Throws instead of returning if the call failed or was cancelled, so callers
                ' should check Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DataSetItemList.ItemListDataTable)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateItemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub GetItemListCompletedEventHandler(ByVal sender As Object, ByVal e As GetItemListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub UpdateItemCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateItemCompletedEventArgs)

End Namespace

Namespace DTDcheckRegInfo

    <System.Web.Services.WebServiceBindingAttribute(Name:="checkRegInfoSoap", [Namespace]:="http://service.example/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Class checkRegInfo
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Created on the first asynchronous call and reused by every later one.
        ''' </summary>
        Private ValidateRegInfoOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False only while default credentials are on because of the constructor's localhost
        ''' check; any assignment through UseDefaultCredentials sets it to True for good.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url setter; an endpoint string that is not an absolute
            ' URI makes IsLocalFileSystemWebService throw here.
            Me.Url = Global.LormeLio.My.MySettings.Default.LormeLio_com_lormelio_ws1_checkRegInfo
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Example: a setting of localhost on port 8080 turns default credentials on and
                ' leaves the flag False, so a later move to a remote host turns them off again.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are dropped only when all three hold: the current endpoint is local,
                ' the caller never set them, and the new endpoint is not local. Writing MyBase
                ' directly keeps the explicit flag unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Marks the choice as the caller's, so later Url changes leave it alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        Public Event ValidateRegInfoCompleted As ValidateRegInfoCompletedEventHandler

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ValidateRegInfo", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidateRegInfo(ByVal sRegInfo As String) As Boolean
            ' Blocks until the response arrives; a SOAP fault comes back as an exception from
            ' Invoke. Element 0 holds the Boolean return value.
            Dim results() As Object = Me.Invoke("ValidateRegInfo", New Object() {sRegInfo})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub ValidateRegInfoAsync(ByVal sRegInfo As String)
            Me.ValidateRegInfoAsync(sRegInfo, Nothing)
        End Sub

        Public Overloads Sub ValidateRegInfoAsync(ByVal sRegInfo As String, ByVal userState As Object)
            If (Me.ValidateRegInfoOperationCompleted Is Nothing) Then
                Me.ValidateRegInfoOperationCompleted = AddressOf Me.OnValidateRegInfoOperationCompleted
            End If
            ' Returns at once; userState identifies this call for CancelAsync and comes back in
            ' the event arguments. The callback runs through the synchronization context that was
            ' current when the call started.
            Me.InvokeAsync("ValidateRegInfo", New Object() {sRegInfo}, Me.ValidateRegInfoOperationCompleted, userState)
        End Sub

        Private Sub OnValidateRegInfoOperationCompleted(ByVal arg As Object)
            ' Reads the event's backing field; with no handler attached nothing is raised, and the
            ' outcome, including any error, goes unobserved.
            If (Not (Me.ValidateRegInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ValidateRegInfoCompleted(Me, New ValidateRegInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Cancels the pending call whose userState matches; its handler then sees Cancelled set,
        ''' and Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ValidateRegInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                ' Follows the same rule as the other Result properties: it throws on error or
                ' cancellation rather than returning False.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub ValidateRegInfoCompletedEventHandler(ByVal sender As Object, ByVal e As ValidateRegInfoCompletedEventArgs)

End Namespace

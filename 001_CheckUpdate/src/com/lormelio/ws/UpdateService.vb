' Acts as a SOAP client for a remote operation that returns a table of the latest application
' versions, callable synchronously or asynchronously. The constructor takes the endpoint from
' application settings. The Url and UseDefaultCredentials setters share a flag, so default
' credentials stay on only while the endpoint is localhost on port 1024 or above and the caller
' has not set them. Async calls go through InvokeAsync with a cached callback, which raises the
' completed event with the results wrapped.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.lormelio.ws
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="UpdateServiceSoap", [Namespace]:="http://LormeLio.com/")>  _
    Public Class UpdateService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first async call and reused for every later one.
        ''' </summary>
        Private getAppLatestVersionListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes true once a caller assigns UseDefaultCredentials, or at construction when the
        ''' endpoint is not local; the Url setter reads it to decide whether to clear credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = Global.CheckUpdate.My.MySettings.Default.CheckUpdate_com_lormelio_ws_UpdateService
            ' For example, a localhost endpoint on port 8080 turns credentials on but leaves the
            ' flag false, so a later non-local Url turns them off again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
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
                ' Credentials are cleared only when the old URL was local, nobody set them
                ' explicitly, and the new URL is not local; MyBase is used so the explicit flag
                ' stays unchanged.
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
                ' From here on, changing Url never resets the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event getAppLatestVersionListCompleted As getAppLatestVersionListCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://LormeLio.com/getAppLatestVersionList", RequestNamespace:="http://LormeLio.com/", ResponseNamespace:="http://LormeLio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getAppLatestVersionList() As DataSetAppVersion.LatestAppVersionDataTable
            ' The operation takes no arguments, and the single return value arrives as results(0);
            ' the cast throws if the reply holds another type.
            Dim results() As Object = Me.Invoke("getAppLatestVersionList", New Object(-1) {})
            Return CType(results(0),DataSetAppVersion.LatestAppVersionDataTable)
        End Function
        
        Public Overloads Sub getAppLatestVersionListAsync()
            Me.getAppLatestVersionListAsync(Nothing)
        End Sub
        
        Public Overloads Sub getAppLatestVersionListAsync(ByVal userState As Object)
            If (Me.getAppLatestVersionListOperationCompleted Is Nothing) Then
                Me.getAppLatestVersionListOperationCompleted = AddressOf Me.OngetAppLatestVersionListOperationCompleted
            End If
            Me.InvokeAsync("getAppLatestVersionList", New Object(-1) {}, Me.getAppLatestVersionListOperationCompleted, userState)
        End Sub
        
        Private Sub OngetAppLatestVersionListOperationCompleted(ByVal arg As Object)
            ' Event arguments are built only when a handler is attached; with no subscribers the
            ' result is discarded.
            If (Not (Me.getAppLatestVersionListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getAppLatestVersionListCompleted(Me, New getAppLatestVersionListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' userState must match the value passed to the async call that should be cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws on a relative or malformed string, so such a URL fails here.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Host matching ignores case, but a port below 1024, such as the default port 80,
            ' returns false.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace

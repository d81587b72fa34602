' Client proxy for a SOAP web service with two operations: fetching an item list table for a
' registration ID and deleted flag, and sending an item table back for update. Each operation has
' a blocking form built on Invoke and an event-based form built on InvokeAsync, whose completion
' callback raises the matching Completed event. Url and UseDefaultCredentials are shadowed so they
' share one flag. When the endpoint is a local high-port host, default credentials are switched on
' automatically. They are switched off again if the URL later moves to a non-local address, unless
' a caller set them explicitly.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://LormeLio.com/")>  _
Public Class Service
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Holds the completion delegate. It is created on the first asynchronous call and reused by
    ''' later calls.
    ''' </summary>
    Private GetItemListOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateItemOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False only while the credentials setting came from the constructor's local-endpoint rule.
    ''' The Url setter may reverse that setting only while this is false.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    '''<remarks/>
    Public Sub New()
        MyBase.New
        ' Assigning through the shadowed Url property runs its setter, which applies the
        ' credentials rule.
        Me.Url = My.MySettings.Default.TransInfo_com_lormelio_ws_Service
        ' For example, a localhost endpoint on port 8080 turns default credentials on but leaves
        ' the flag false. A later move to a remote host can then undo this.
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
            ' Three conditions must all hold: the old URL is local, the caller never set
            ' credentials, and the new URL is not local. Moving from localhost:8080 to a remote
            ' host clears the credentials. Moving between two localhost ports keeps them.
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
            ' Any assignment, including false, counts as explicit and stops the Url setter from
            ' changing the value afterward.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    '''<remarks/>
    Public Event GetItemListCompleted As GetItemListCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateItemCompleted As UpdateItemCompletedEventHandler
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://LormeLio.com/GetItemList", RequestNamespace:="http://LormeLio.com/", ResponseNamespace:="http://LormeLio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetItemList(ByVal sRegID As String, ByVal bDeleted As Boolean) As DataSetItemList.ItemListDataTable
        ' Arguments are passed in the order of the service's parameters. The first element of the
        ' result array carries the returned table.
        Dim results() As Object = Me.Invoke("GetItemList", New Object() {sRegID, bDeleted})
        Return CType(results(0),DataSetItemList.ItemListDataTable)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetItemListAsync(ByVal sRegID As String, ByVal bDeleted As Boolean)
        Me.GetItemListAsync(sRegID, bDeleted, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetItemListAsync(ByVal sRegID As String, ByVal bDeleted As Boolean, ByVal userState As Object)
        ' The delegate is created lazily, so an instance that never makes asynchronous calls
        ' allocates none.
        If (Me.GetItemListOperationCompleted Is Nothing) Then
            Me.GetItemListOperationCompleted = AddressOf Me.OnGetItemListOperationCompleted
        End If
        Me.InvokeAsync("GetItemList", New Object() {sRegID, bDeleted}, Me.GetItemListOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetItemListOperationCompleted(ByVal arg As Object)
        ' GetItemListCompletedEvent is the event's backing delegate. When no handler is attached,
        ' the finished result is discarded.
        If (Not (Me.GetItemListCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetItemListCompleted(Me, New GetItemListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://LormeLio.com/UpdateItem", RequestNamespace:="http://LormeLio.com/", ResponseNamespace:="http://LormeLio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UpdateItem(ByVal ItemTable As DataSetItemList.ItemListDataTable) As Boolean
        Dim results() As Object = Me.Invoke("UpdateItem", New Object() {ItemTable})
        ' The service's single return value arrives as an Object and is converted to Boolean.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub UpdateItemAsync(ByVal ItemTable As DataSetItemList.ItemListDataTable)
        Me.UpdateItemAsync(ItemTable, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UpdateItemAsync(ByVal ItemTable As DataSetItemList.ItemListDataTable, ByVal userState As Object)
        If (Me.UpdateItemOperationCompleted Is Nothing) Then
            Me.UpdateItemOperationCompleted = AddressOf Me.OnUpdateItemOperationCompleted
        End If
        Me.InvokeAsync("UpdateItem", New Object() {ItemTable}, Me.UpdateItemOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateItemOperationCompleted(ByVal arg As Object)
        ' As in the list callback, the result is dropped when no handler is subscribed.
        If (Not (Me.UpdateItemCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UpdateItemCompleted(Me, New UpdateItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Cancels only the pending call started with this same userState object.
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Returns true only when the host is localhost, compared case-insensitively, and the port is
    ''' 1024 or higher, so localhost on port 80 gives false. Nothing or an empty string gives false.
    ''' A malformed non-empty string makes the Uri constructor throw.
    ''' </summary>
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

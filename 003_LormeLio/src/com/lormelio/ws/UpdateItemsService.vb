Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace com.lormelio.ws

    ''' <summary>
    ''' Client of the item-update web service, which frmAdd calls to save an item to the web too.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="UpdateItemsServiceSoap", [Namespace]:="http://LormeLio.com/")>  _
    Public Class UpdateItemsService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New
            Me.Url = Global.LormeLio.My.MySettings.Default.LormeLio_com_lormelio_ws_UpdateItemsService
        End Sub

        ''' <summary>
        ''' Sends the item as "&lt;root&gt;&lt;ToDoItem&gt;...&lt;/ToDoItem&gt;&lt;/root&gt;" text; the
        ''' service answers with the ItemID it stored.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://LormeLio.com/UpdateItem", RequestNamespace:="http://LormeLio.com/", ResponseNamespace:="http://LormeLio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateItem(ByVal sItem As String, ByVal sRegID As String, ByVal bDeleted As Boolean) As String
            Dim results() As Object = Me.Invoke("UpdateItem", New Object() {sItem, sRegID, bDeleted})
            Return CType(results(0),String)
        End Function
    End Class

End Namespace

' Stand-in browser engine for Mono's WebBrowser control, which has no engine on Debian's Mono;
' it is not a browser and renders nothing. Mono loads it when MONO_BROWSER_ENGINE=webkit and
' this assembly (mono-webkit) is in the program's folder or on MONO_PATH. It keeps a plain
' document: the html text set as OuterHTML gives the body's attributes and inner HTML, which
' the forms read and change; each load raises LoadStarted and LoadFinished, so that the
' control builds its Document and raises DocumentCompleted. Members that Mono's forms code
' does not use do nothing or return Nothing.
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Runtime.Remoting.Services
Imports System.Text.RegularExpressions

Namespace Mono.WebKit

    ''' <summary>
    ''' The engine Mono's WebBrowser control creates. Visual Basic cannot declare IWebBrowser's
    ''' CreateNewWindow event (its handler returns a value), so the engine is a proxy that takes
    ''' IWebBrowser's calls: see EngineProxy.
    ''' </summary>
    <Engine()> _
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    Public Class EngineAttribute
        Inherits ProxyAttribute

        Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
            Return CType(New EngineProxy(serverType).GetTransparentProxy(), MarshalByRefObject)
        End Function
    End Class

    ''' <summary>
    ''' Takes the calls to an interface and does nothing: each returns Nothing (or zero, or False).
    ''' </summary>
    Public Class DoNothingProxy
        Inherits RealProxy

        Public Sub New(ByVal proxiedType As Type)
            MyBase.New(proxiedType)
        End Sub

        Protected Overridable Function Answer(ByVal methodCall As IMethodCallMessage) As Object
            Dim returnType As Type = CType(methodCall.MethodBase, Reflection.MethodInfo).ReturnType
            If returnType.IsValueType AndAlso returnType IsNot GetType(Void) Then Return Activator.CreateInstance(returnType)
            Return Nothing
        End Function

        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            Dim construction As IConstructionCallMessage = TryCast(msg, IConstructionCallMessage)
            If construction IsNot Nothing Then
                Return EnterpriseServicesHelper.CreateConstructionReturnMessage(construction, CType(GetTransparentProxy(), MarshalByRefObject))
            End If
            Dim methodCall As IMethodCallMessage = CType(msg, IMethodCallMessage)
            Return New ReturnMessage(Answer(methodCall), Nothing, 0, methodCall.LogicalCallContext, methodCall)
        End Function
    End Class

    ''' <summary>
    ''' Takes the calls to IWebBrowser: Load loads the empty document and Document gives it; the handlers
    ''' of its events are kept, and LoadStarted and LoadFinished raised on each load; Navigation
    ''' reloads (see NavigationProxy); all other calls do nothing.
    ''' </summary>
    Public Class EngineProxy
        Inherits DoNothingProxy
        Implements IRemotingTypeInfo

        Private ReadOnly doc As Document
        Private ReadOnly handlers As New Dictionary(Of String, [Delegate])

        Public Sub New(ByVal serverType As Type)
            MyBase.New(serverType)
            doc = New Document(Me)
        End Sub

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return fromType.IsAssignableFrom(GetType(WebBrowser)) OrElse fromType Is GetType(IWebBrowser)
        End Function

        ''' <summary>
        ''' Raises the events of a finished load of the current document.
        ''' </summary>
        Friend Sub Loaded()
            Raise("LoadStarted", New LoadStartedEventArgs(doc.Url, ""))
            Raise("LoadFinished", New LoadFinishedEventArgs(doc.Url))
        End Sub

        Private Sub Raise(ByVal sEvent As String, ByVal e As EventArgs)
            Dim handler As [Delegate] = Nothing
            If handlers.TryGetValue(sEvent, handler) AndAlso handler IsNot Nothing Then handler.DynamicInvoke(GetTransparentProxy(), e)
        End Sub

        Protected Overrides Function Answer(ByVal methodCall As IMethodCallMessage) As Object
            Dim sName As String = methodCall.MethodName
            Dim handler As [Delegate] = Nothing
            If sName = "get_Document" Then
                Return doc
            ElseIf sName = "get_Navigation" Then
                Return New NavigationProxy(Me).GetTransparentProxy()
            ElseIf sName = "Load" Then
                ' The control adds its handlers after Load returns: the first load finishes later,
                ' on the control's thread, as a real engine's loading of about:blank does.
                If Threading.SynchronizationContext.Current IsNot Nothing Then Threading.SynchronizationContext.Current.Post(Sub(state) Loaded(), Nothing)
                Return True
            ElseIf sName.StartsWith("add_") Then
                handlers.TryGetValue(sName.Substring(4), handler)
                handlers(sName.Substring(4)) = [Delegate].Combine(handler, CType(methodCall.Args(0), [Delegate]))
            ElseIf sName.StartsWith("remove_") AndAlso handlers.TryGetValue(sName.Substring(7), handler) Then
                handlers(sName.Substring(7)) = [Delegate].Remove(handler, CType(methodCall.Args(0), [Delegate]))
            End If
            Return MyBase.Answer(methodCall)
        End Function
    End Class

    ''' <summary>
    ''' Takes the calls to INavigation: Reload loads the current document again, as Mono's WebBrowser.Refresh
    ''' asks after it has dropped its Document; the other calls do nothing.
    ''' </summary>
    Public Class NavigationProxy
        Inherits DoNothingProxy

        Private ReadOnly engine As EngineProxy

        Public Sub New(ByVal engine As EngineProxy)
            MyBase.New(GetType(INavigation))
            Me.engine = engine
        End Sub

        Protected Overrides Function Answer(ByVal methodCall As IMethodCallMessage) As Object
            If methodCall.MethodName = "Reload" Then engine.Loaded()
            Return MyBase.Answer(methodCall)
        End Function
    End Class

    ''' <summary>
    ''' What documents and elements share: a place in no tree, and no events of its own.
    ''' </summary>
    Public MustInherit Class Node
        Implements INode

        ''' <summary>
        ''' Like the other plain properties here, this is never set and stays Nothing, where a DOM
        ''' node gives its real attributes, children and neighbours.
        ''' </summary>
        Public ReadOnly Property Attributes As IAttributeCollection Implements INode.Attributes
        Public ReadOnly Property ChildNodes As INodeList Implements INode.ChildNodes
        Public ReadOnly Property FirstChild As INode Implements INode.FirstChild
        Public ReadOnly Property LastChild As INode Implements INode.LastChild
        Public ReadOnly Property LocalName As String Implements INode.LocalName
        Public ReadOnly Property [Next] As INode Implements INode.Next
        Public MustOverride ReadOnly Property Owner As IDocument Implements INode.Owner
        Public ReadOnly Property Parent As INode Implements INode.Parent
        Public ReadOnly Property Previous As INode Implements INode.Previous
        Public MustOverride ReadOnly Property Type As NodeType Implements INode.Type
        Public Property Value As String Implements INode.Value
        Public ReadOnly Property AccessibleObject As IntPtr Implements INode.AccessibleObject

        Public Function InsertBefore(ByVal newChild As INode, ByVal refChild As INode) As INode Implements INode.InsertBefore
            Return Nothing
        End Function
        Public Function ReplaceChild(ByVal newChild As INode, ByVal oldChild As INode) As INode Implements INode.ReplaceChild
            Return Nothing
        End Function
        Public Function RemoveChild(ByVal child As INode) As INode Implements INode.RemoveChild
            Return Nothing
        End Function
        ''' <summary>
        ''' None of the tree methods change anything; each returns Nothing, where a DOM returns the
        ''' node it inserted, replaced or removed.
        ''' </summary>
        Public Function AppendChild(ByVal child As INode) As INode Implements INode.AppendChild
            Return Nothing
        End Function
        Public Sub FireEvent(ByVal eventName As String) Implements INode.FireEvent
        End Sub
        Public Overrides Function GetHashCode() As Integer Implements INode.GetHashCode
            Return MyBase.GetHashCode()
        End Function
        Public Overrides Function Equals(ByVal obj As Object) As Boolean Implements INode.Equals
            Return MyBase.Equals(obj)
        End Function
        Public Sub AttachEventHandler(ByVal eventName As String, ByVal handler As EventHandler) Implements INode.AttachEventHandler
        End Sub
        Public Sub DetachEventHandler(ByVal eventName As String, ByVal handler As EventHandler) Implements INode.DetachEventHandler
        End Sub
        Public Sub AttachEventHandler(ByVal eventName As String, ByVal handler As [Delegate]) Implements INode.AttachEventHandler
        End Sub
        Public Sub DetachEventHandler(ByVal eventName As String, ByVal handler As [Delegate]) Implements INode.DetachEventHandler
        End Sub

        Public Event Click As NodeEventHandler Implements INode.Click
        Public Event DoubleClick As NodeEventHandler Implements INode.DoubleClick
        Public Event KeyDown As NodeEventHandler Implements INode.KeyDown
        Public Event KeyPress As NodeEventHandler Implements INode.KeyPress
        Public Event KeyUp As NodeEventHandler Implements INode.KeyUp
        Public Event MouseDown As NodeEventHandler Implements INode.MouseDown
        Public Event MouseEnter As NodeEventHandler Implements INode.MouseEnter
        Public Event MouseLeave As NodeEventHandler Implements INode.MouseLeave
        Public Event MouseMove As NodeEventHandler Implements INode.MouseMove
        Public Event MouseOver As NodeEventHandler Implements INode.MouseOver
        Public Event MouseUp As NodeEventHandler Implements INode.MouseUp
        Public Event OnFocus As NodeEventHandler Implements INode.OnFocus
        Public Event OnBlur As NodeEventHandler Implements INode.OnBlur
    End Class

    ''' <summary>
    ''' A document of an html element holding a body element.
    ''' </summary>
    Public Class Document
        Inherits Node
        Implements IDocument

        Friend ReadOnly Browser As EngineProxy
        Private ReadOnly html As Element
        Private ReadOnly bodyElement As Element

        Public Sub New(ByVal browser As EngineProxy)
            Me.Browser = browser
            bodyElement = New Element(Me, "body", Nothing)
            html = New Element(Me, "html", bodyElement)
        End Sub

        Public Overrides ReadOnly Property Owner As IDocument
            Get
                Return Me
            End Get
        End Property
        Public Overrides ReadOnly Property Type As NodeType
            Get
                Return NodeType.Document
            End Get
        End Property
        Public ReadOnly Property DocumentElement As IElement Implements IDocument.DocumentElement
            Get
                Return html
            End Get
        End Property
        Public ReadOnly Property Body As IElement Implements IDocument.Body
            Get
                Return bodyElement
            End Get
        End Property
        ''' <summary>
        ''' Fixed at "about:blank", whereas a browser engine's document gives the address of the
        ''' page it has loaded.
        ''' </summary>
        Public ReadOnly Property Url As String = "about:blank" Implements IDocument.Url

        Public ReadOnly Property Active As IElement Implements IDocument.Active
        Public Property ActiveLinkColor As String Implements IDocument.ActiveLinkColor
        Public ReadOnly Property Anchors As IElementCollection Implements IDocument.Anchors
        Public ReadOnly Property Applets As IElementCollection Implements IDocument.Applets
        Public Property Background As String Implements IDocument.Background
        Public Property BackColor As String Implements IDocument.BackColor
        Public Property Charset As String Implements IDocument.Charset
        Public Property Cookie As String Implements IDocument.Cookie
        Public ReadOnly Property DocType As IDocumentType Implements IDocument.DocType
        Public ReadOnly Property Domain As String Implements IDocument.Domain
        Public Property ForeColor As String Implements IDocument.ForeColor
        Public ReadOnly Property Forms As IElementCollection Implements IDocument.Forms
        Public ReadOnly Property Images As IElementCollection Implements IDocument.Images
        Public ReadOnly Property Implementation As IDOMImplementation Implements IDocument.Implementation
        Public Property LinkColor As String Implements IDocument.LinkColor
        Public ReadOnly Property Links As IElementCollection Implements IDocument.Links
        Public ReadOnly Property Stylesheets As IStylesheetList Implements IDocument.Stylesheets
        Public Property Title As String Implements IDocument.Title
        Public Property VisitedLinkColor As String Implements IDocument.VisitedLinkColor
        Public ReadOnly Property Window As IWindow Implements IDocument.Window

        Public Function CreateAttribute(ByVal name As String) As IAttribute Implements IDocument.CreateAttribute
            Return Nothing
        End Function
        ''' <summary>
        ''' Returns Nothing, where a DOM document returns a new element with that tag name.
        ''' </summary>
        Public Function CreateElement(ByVal tagName As String) As IElement Implements IDocument.CreateElement
            Return Nothing
        End Function
        ''' <summary>
        ''' Always Nothing, where a DOM document returns the element with that id.
        ''' </summary>
        Public Function GetElementById(ByVal id As String) As IElement Implements IDocument.GetElementById
            Return Nothing
        End Function
        Public Function GetElement(ByVal x As Integer, ByVal y As Integer) As IElement Implements IDocument.GetElement
            Return Nothing
        End Function
        Public Function GetElementsByTagName(ByVal id As String) As IElementCollection Implements IDocument.GetElementsByTagName
            Return Nothing
        End Function
        ''' <summary>
        ''' The text is dropped, where a DOM document adds it to the page.
        ''' </summary>
        Public Sub Write(ByVal text As String) Implements IDocument.Write
        End Sub
        ''' <summary>
        ''' Runs no script and returns Nothing, where a browser engine runs the script and returns
        ''' its result.
        ''' </summary>
        Public Function InvokeScript(ByVal script As String) As String Implements IDocument.InvokeScript
            Return Nothing
        End Function
        Public Function GetDocumentHashCode() As Integer Implements IDocument.GetHashCode
            Return GetHashCode()
        End Function
        Public Event LoadStopped As EventHandler Implements IDocument.LoadStopped
    End Class

    ''' <summary>
    ''' An element with attributes and inner HTML. The html element's inner HTML is its body; setting
    ''' its OuterHTML parses the body's attributes and inner HTML out of the text and loads it.
    ''' </summary>
    Public Class Element
        Inherits Node
        Implements IElement

        Private ReadOnly doc As Document
        Private ReadOnly bodyElement As Element
        Private ReadOnly attributeValues As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private sInnerHTML As String = ""

        Public Sub New(ByVal doc As Document, ByVal sTagName As String, ByVal bodyElement As Element)
            Me.doc = doc
            TagName = sTagName
            Me.bodyElement = bodyElement
        End Sub

        Public Overrides ReadOnly Property Owner As IDocument
            Get
                Return doc
            End Get
        End Property
        Public Overrides ReadOnly Property Type As NodeType
            Get
                Return NodeType.Element
            End Get
        End Property
        Public ReadOnly Property TagName As String Implements IElement.TagName

        Public Property InnerHTML As String Implements IElement.InnerHTML
            Get
                If bodyElement IsNot Nothing Then Return bodyElement.OuterHTML
                Return sInnerHTML
            End Get
            Set(ByVal value As String)
                sInnerHTML = value
            End Set
        End Property

        Public Property OuterHTML As String Implements IElement.OuterHTML
            Get
                Dim sAttributes As String = ""
                For Each attribute As KeyValuePair(Of String, String) In attributeValues
                    sAttributes &= " " & attribute.Key & "=""" & attribute.Value & """"
                Next
                Return "<" & TagName & sAttributes & ">" & InnerHTML & "</" & TagName & ">"
            End Get
            Set(ByVal value As String)
                If bodyElement Is Nothing Then Return
                bodyElement.attributeValues.Clear()
                ' Only the body's attributes and inner text are taken out by pattern matching; the
                ' html element's own attributes and anything outside the body are dropped, where a
                ' browser parses the whole document into a tree.
                Dim body As Match = Regex.Match(value, "<body\b([^>]*)>(.*)</body\s*>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                If body.Success Then
                    For Each attribute As Match In Regex.Matches(body.Groups(1).Value, "([\w-]+)\s*=\s*(?:'([^']*)'|""([^""]*)""|([^\s'""]+))")
                        bodyElement.attributeValues(attribute.Groups(1).Value) = attribute.Groups(2).Value & attribute.Groups(3).Value & attribute.Groups(4).Value
                    Next
                    bodyElement.sInnerHTML = body.Groups(2).Value
                Else
                    bodyElement.sInnerHTML = value
                End If
                ' Each set counts as a finished load at once, with no network access, unlike an
                ' engine that loads asynchronously.
                doc.Browser.Loaded()
            End Set
        End Property

        Public Function HasAttribute(ByVal name As String) As Boolean Implements IElement.HasAttribute
            Return attributeValues.ContainsKey(name)
        End Function
        Public Function GetAttribute(ByVal name As String) As String Implements IElement.GetAttribute
            Dim sValue As String = Nothing
            attributeValues.TryGetValue(name, sValue)
            Return sValue
        End Function
        Public Sub SetAttribute(ByVal name As String, ByVal value As String) Implements IElement.SetAttribute
            attributeValues(name) = value
        End Sub

        Public ReadOnly Property All As IElementCollection Implements IElement.All
        Public ReadOnly Property Children As IElementCollection Implements IElement.Children
        Public ReadOnly Property ClientWidth As Integer Implements IElement.ClientWidth
        Public ReadOnly Property ClientHeight As Integer Implements IElement.ClientHeight
        Public ReadOnly Property ScrollHeight As Integer Implements IElement.ScrollHeight
        Public ReadOnly Property ScrollWidth As Integer Implements IElement.ScrollWidth
        Public Property ScrollLeft As Integer Implements IElement.ScrollLeft
        Public Property ScrollTop As Integer Implements IElement.ScrollTop
        Public ReadOnly Property OffsetHeight As Integer Implements IElement.OffsetHeight
        Public ReadOnly Property OffsetWidth As Integer Implements IElement.OffsetWidth
        Public ReadOnly Property OffsetLeft As Integer Implements IElement.OffsetLeft
        Public ReadOnly Property OffsetTop As Integer Implements IElement.OffsetTop
        Public ReadOnly Property OffsetParent As IElement Implements IElement.OffsetParent
        Public Property InnerText As String Implements IElement.InnerText
        Public Property OuterText As String Implements IElement.OuterText
        Public Property Style As String Implements IElement.Style
        Public Property TabIndex As Integer Implements IElement.TabIndex
        Public Property Disabled As Boolean Implements IElement.Disabled
        Public ReadOnly Property ContentStream As IO.Stream Implements IElement.ContentStream

        Public Overloads Function AppendChild(ByVal child As IElement) As IElement Implements IElement.AppendChild
            Return Nothing
        End Function
        Public Sub Blur() Implements IElement.Blur
        End Sub
        Public Sub Focus() Implements IElement.Focus
        End Sub
        Public Function GetElementsByTagName(ByVal id As String) As IElementCollection Implements IElement.GetElementsByTagName
            Return Nothing
        End Function
        Public Function GetElementHashCode() As Integer Implements IElement.GetHashCode
            Return GetHashCode()
        End Function
        Public Sub ScrollIntoView(ByVal alignWithTop As Boolean) Implements IElement.ScrollIntoView
        End Sub
    End Class

End Namespace

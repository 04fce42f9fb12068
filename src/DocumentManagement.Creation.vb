' Proxy calls to a document-management SOAP service: create folders, documents, URLs, categories
' and nodes, fetch node templates, node types and single nodes, and upgrade category items. Each
' operation comes in up to four forms. A blocking call sends the request and casts the first
' returned value. A Begin/End pair works over IAsyncResult. Event-based Async overloads route
' completion through a lazily created private callback into a Completed event. Every attributed
' request carries the OTAuthenticationValue SOAP header both ways, so the header the server sends
' back replaces the value held on this instance for later calls. Category upgrades take two steps:
' UpgradeCategoryItemsContext yields a ChunkedOperationContext that UpgradeCategoryItems then
' takes.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DocumentManagement
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Blocks until the request started by the matching Begin call finishes, then returns the Node
    ''' from the result array. A SOAP fault or transport error raised by the call is thrown here,
    ''' not at Begin time.
    ''' </summary>
    Public Function EndCreateFolder(ByVal asyncResult As System.IAsyncResult) As Node
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' CType passes a Nothing element through, so a response without a node yields Nothing
        ' rather than an error. An element of any other type throws InvalidCastException.
        Return CType(results(0),Node)
    End Function
    
    Public Overloads Sub CreateFolderAsync(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal metadata As Metadata)
        ' Passing Nothing as userState leaves the completed event no state of the caller's to
        ' tell this call apart by.
        Me.CreateFolderAsync(parentID, name, comment, metadata, Nothing)
    End Sub
    
    ''' <summary>
    ''' Returns at once without blocking. InvokeAsync raises CreateFolderCompleted on the
    ''' synchronization context captured at this call (for example a UI thread), and userState comes
    ''' back in the event args so overlapping calls can be told apart.
    ''' </summary>
    Public Overloads Sub CreateFolderAsync(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal metadata As Metadata, ByVal userState As Object)
        ' The callback delegate is built on first use and kept in a field, so every later call on
        ' this instance reuses the same delegate instead of allocating a new one.
        If (Me.CreateFolderOperationCompleted Is Nothing) Then
            Me.CreateFolderOperationCompleted = AddressOf Me.OnCreateFolderOperationCompleted
        End If
        ' The values are serialized by position against the parameters of the method named
        ' CreateFolder, so this array's order must match that method's parameter order.
        Me.InvokeAsync("CreateFolder", New Object() {parentID, name, comment, metadata}, Me.CreateFolderOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs once per asynchronous call, whether it succeeded, failed or was cancelled. The arg
    ''' parameter is the InvokeCompletedEventArgs that InvokeAsync built.
    ''' </summary>
    Private Sub OnCreateFolderOperationCompleted(ByVal arg As Object)
        ' CreateFolderCompletedEvent is the hidden delegate field VB generates behind the event.
        ' With no handler attached, the outcome, including any error, is dropped without notice.
        If (Not (Me.CreateFolderCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A failed call is reported through Error rather than thrown, so handlers must check
            ' Error and Cancelled before reading the result.
            RaiseEvent CreateFolderCompleted(Me, New CreateFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The header attribute sends the instance member named OTAuthenticationValue as a SOAP header
    ''' and overwrites it from the response header. The method attribute fixes the SOAPAction and
    ''' wraps the parameters as literal XML in one CreateDocument element in the given namespace.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/CreateDocument", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CreateDocument(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal advancedVersionControl As Boolean, ByVal metadata As Metadata, ByVal attach As Attachment) As Node
        ' Invoke blocks until the response arrives and throws on a SOAP fault. It finds this
        ' method's SOAP settings by the name passed in, so the string must stay equal to the
        ' method name if either is renamed.
        Dim results() As Object = Me.Invoke("CreateDocument", New Object() {parentID, name, comment, advancedVersionControl, metadata, attach})
        Return CType(results(0),Node)
    End Function
    
    ''' <summary>
    ''' Returns at once. The callback, if given, runs when the response is in and must pass the same
    ''' IAsyncResult to EndCreateDocument to get the Node or the error. The asyncState argument
    ''' comes back as IAsyncResult.AsyncState.
    ''' </summary>
    Public Function BeginCreateDocument(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal advancedVersionControl As Boolean, ByVal metadata As Metadata, ByVal attach As Attachment, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CreateDocument", New Object() {parentID, name, comment, advancedVersionControl, metadata, attach}, callback, asyncState)
    End Function
    
    Public Function EndCreateDocument(ByVal asyncResult As System.IAsyncResult) As Node
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node)
    End Function
    
    Public Overloads Sub CreateDocumentAsync(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal advancedVersionControl As Boolean, ByVal metadata As Metadata, ByVal attach As Attachment)
        Me.CreateDocumentAsync(parentID, name, comment, advancedVersionControl, metadata, attach, Nothing)
    End Sub
    
    ''' <summary>
    ''' The attach argument travels in the same request as the document's other values, so a large
    ''' attachment makes this one message large.
    ''' </summary>
    Public Overloads Sub CreateDocumentAsync(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal advancedVersionControl As Boolean, ByVal metadata As Metadata, ByVal attach As Attachment, ByVal userState As Object)
        If (Me.CreateDocumentOperationCompleted Is Nothing) Then
            Me.CreateDocumentOperationCompleted = AddressOf Me.OnCreateDocumentOperationCompleted
        End If
        ' CreateDocument, BeginCreateDocument and this method each build their own argument array.
        ' A change to one array without the other two sends values to the wrong elements.
        Me.InvokeAsync("CreateDocument", New Object() {parentID, name, comment, advancedVersionControl, metadata, attach}, Me.CreateDocumentOperationCompleted, userState)
    End Sub
    
    Private Sub OnCreateDocumentOperationCompleted(ByVal arg As Object)
        ' With no CreateDocumentCompleted handler, the created Node and any error from the server
        ' are never seen by the caller.
        If (Not (Me.CreateDocumentCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The event args receive the raw Results array; this method does not cast it.
            RaiseEvent CreateDocumentCompleted(Me, New CreateDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the same values as CreateDocument except the attachment, and the service's reply is a
    ''' string rather than a Node.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/CreateDocumentContext", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CreateDocumentContext(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal advancedVersionControl As Boolean, ByVal metadata As Metadata) As String
        ' Five values in CreateDocument's order minus attach; the array must keep matching this
        ' method's parameter list.
        Dim results() As Object = Me.Invoke("CreateDocumentContext", New Object() {parentID, name, comment, advancedVersionControl, metadata})
        ' A non-string result throws InvalidCastException. Nothing passes through as Nothing.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Uses the same name-based lookup as the blocking call, so this request is serialized
    ''' identically to CreateDocumentContext.
    ''' </summary>
    Public Function BeginCreateDocumentContext(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal advancedVersionControl As Boolean, ByVal metadata As Metadata, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CreateDocumentContext", New Object() {parentID, name, comment, advancedVersionControl, metadata}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Exceptions from the asynchronous request surface here, when the string result is read.
    ''' </summary>
    Public Function EndCreateDocumentContext(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub CreateDocumentContextAsync(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal advancedVersionControl As Boolean, ByVal metadata As Metadata)
        Me.CreateDocumentContextAsync(parentID, name, comment, advancedVersionControl, metadata, Nothing)
    End Sub
    
    ''' <summary>
    ''' The userState given here is the only thing that tells the completed event which of several
    ''' pending CreateDocumentContext calls finished.
    ''' </summary>
    Public Overloads Sub CreateDocumentContextAsync(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal advancedVersionControl As Boolean, ByVal metadata As Metadata, ByVal userState As Object)
        If (Me.CreateDocumentContextOperationCompleted Is Nothing) Then
            Me.CreateDocumentContextOperationCompleted = AddressOf Me.OnCreateDocumentContextOperationCompleted
        End If
        Me.InvokeAsync("CreateDocumentContext", New Object() {parentID, name, comment, advancedVersionControl, metadata}, Me.CreateDocumentContextOperationCompleted, userState)
    End Sub
    
    Private Sub OnCreateDocumentContextOperationCompleted(ByVal arg As Object)
        ' Checking the backing field first avoids building event args that no handler would
        ' receive.
        If (Not (Me.CreateDocumentContextCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CreateDocumentContextCompleted(Me, New CreateDocumentContextCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the same shape of inputs as CreateDocumentContext, but location replaces
    ''' advancedVersionControl, and the call returns the created Node.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/CreateURL", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CreateURL(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal location As String, ByVal metadata As Metadata) As Node
        ' The location string goes out unchanged; the proxy does not validate or encode it beyond
        ' XML serialization.
        Dim results() As Object = Me.Invoke("CreateURL", New Object() {parentID, name, comment, location, metadata})
        Return CType(results(0),Node)
    End Function
    
    Public Function BeginCreateURL(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal location As String, ByVal metadata As Metadata, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The argument order must match CreateURL's, since BeginInvoke serializes by position
        ' using that method's settings.
        Return Me.BeginInvoke("CreateURL", New Object() {parentID, name, comment, location, metadata}, callback, asyncState)
    End Function
    
    Public Function EndCreateURL(ByVal asyncResult As System.IAsyncResult) As Node
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node)
    End Function
    
    Public Overloads Sub CreateURLAsync(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal location As String, ByVal metadata As Metadata)
        Me.CreateURLAsync(parentID, name, comment, location, metadata, Nothing)
    End Sub
    
    Public Overloads Sub CreateURLAsync(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal location As String, ByVal metadata As Metadata, ByVal userState As Object)
        If (Me.CreateURLOperationCompleted Is Nothing) Then
            Me.CreateURLOperationCompleted = AddressOf Me.OnCreateURLOperationCompleted
        End If
        ' Same five-value order as CreateURL and BeginCreateURL.
        Me.InvokeAsync("CreateURL", New Object() {parentID, name, comment, location, metadata}, Me.CreateURLOperationCompleted, userState)
    End Sub
    
    Private Sub OnCreateURLOperationCompleted(ByVal arg As Object)
        ' Any fault raised while creating the URL reaches the caller only through a handler on
        ' CreateURLCompleted.
        If (Not (Me.CreateURLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CreateURLCompleted(Me, New CreateURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The XmlElementAttribute on the attributes parameter changes how the array is written, unlike
    ''' the plain parameters of the other create calls.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/CreateCategory", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CreateCategory(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, <System.Xml.Serialization.XmlElementAttribute("attributes", IsNullable:=true)> ByVal attributes() As Attribute, ByVal metadata As Metadata) As Node
        ' Each array item is written as its own sibling element named attributes, with no wrapping
        ' element. IsNullable makes a Nothing item go out as an element marked nil instead of
        ' being left out.
        Dim results() As Object = Me.Invoke("CreateCategory", New Object() {parentID, name, comment, attributes, metadata})
        Return CType(results(0),Node)
    End Function
    
    ''' <summary>
    ''' This overload's attributes parameter carries no XmlElementAttribute. The serializer takes
    ''' its settings from the synchronous CreateCategory method found by name, so both forms send
    ''' the same XML.
    ''' </summary>
    Public Function BeginCreateCategory(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal attributes() As Attribute, ByVal metadata As Metadata, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CreateCategory", New Object() {parentID, name, comment, attributes, metadata}, callback, asyncState)
    End Function
    
    Public Function EndCreateCategory(ByVal asyncResult As System.IAsyncResult) As Node
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node)
    End Function
    
    Public Overloads Sub CreateCategoryAsync(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal attributes() As Attribute, ByVal metadata As Metadata)
        Me.CreateCategoryAsync(parentID, name, comment, attributes, metadata, Nothing)
    End Sub
    
    Public Overloads Sub CreateCategoryAsync(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal attributes() As Attribute, ByVal metadata As Metadata, ByVal userState As Object)
        If (Me.CreateCategoryOperationCompleted Is Nothing) Then
            Me.CreateCategoryOperationCompleted = AddressOf Me.OnCreateCategoryOperationCompleted
        End If
        ' Passing the same array instance to several pending calls shares it, so changes made
        ' before sending happens can reach the wire.
        Me.InvokeAsync("CreateCategory", New Object() {parentID, name, comment, attributes, metadata}, Me.CreateCategoryOperationCompleted, userState)
    End Sub
    
    Private Sub OnCreateCategoryOperationCompleted(ByVal arg As Object)
        If (Not (Me.CreateCategoryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CreateCategoryCompleted(Me, New CreateCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The ChunkedOperationContext returned here is the value UpgradeCategoryItems takes, so this
    ''' call has to come before any UpgradeCategoryItems call.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/UpgradeCategoryItemsContext", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UpgradeCategoryItemsContext(ByVal categoryID As Integer, ByVal version As Integer, ByVal addVersion As Boolean) As ChunkedOperationContext
        ' categoryID, version and addVersion are sent as they are. The proxy puts no range check
        ' on version.
        Dim results() As Object = Me.Invoke("UpgradeCategoryItemsContext", New Object() {categoryID, version, addVersion})
        ' Nothing passes through as Nothing, and handing that on to UpgradeCategoryItems sends an
        ' empty context.
        Return CType(results(0),ChunkedOperationContext)
    End Function
    
    Public Function BeginUpgradeCategoryItemsContext(ByVal categoryID As Integer, ByVal version As Integer, ByVal addVersion As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UpgradeCategoryItemsContext", New Object() {categoryID, version, addVersion}, callback, asyncState)
    End Function
    
    Public Function EndUpgradeCategoryItemsContext(ByVal asyncResult As System.IAsyncResult) As ChunkedOperationContext
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),ChunkedOperationContext)
    End Function
    
    Public Overloads Sub UpgradeCategoryItemsContextAsync(ByVal categoryID As Integer, ByVal version As Integer, ByVal addVersion As Boolean)
        Me.UpgradeCategoryItemsContextAsync(categoryID, version, addVersion, Nothing)
    End Sub
    
    Public Overloads Sub UpgradeCategoryItemsContextAsync(ByVal categoryID As Integer, ByVal version As Integer, ByVal addVersion As Boolean, ByVal userState As Object)
        If (Me.UpgradeCategoryItemsContextOperationCompleted Is Nothing) Then
            Me.UpgradeCategoryItemsContextOperationCompleted = AddressOf Me.OnUpgradeCategoryItemsContextOperationCompleted
        End If
        ' The completed event carries the context in Results, and a handler has to hand it on to
        ' UpgradeCategoryItems itself; this class keeps no copy.
        Me.InvokeAsync("UpgradeCategoryItemsContext", New Object() {categoryID, version, addVersion}, Me.UpgradeCategoryItemsContextOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpgradeCategoryItemsContextOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpgradeCategoryItemsContextCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UpgradeCategoryItemsContextCompleted(Me, New UpgradeCategoryItemsContextCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the context from UpgradeCategoryItemsContext and returns a CategoryItemsUpgradeInfo.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/UpgradeCategoryItems", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UpgradeCategoryItems(ByVal context As ChunkedOperationContext) As CategoryItemsUpgradeInfo
        ' The context object is serialized whole. This method neither reads nor changes it, so it
        ' goes out exactly as the caller holds it.
        Dim results() As Object = Me.Invoke("UpgradeCategoryItems", New Object() {context})
        ' The cast targets CategoryItemsUpgradeInfo, not the context type, so the caller gets
        ' progress information back, not an updated context.
        Return CType(results(0),CategoryItemsUpgradeInfo)
    End Function
    
    Public Function BeginUpgradeCategoryItems(ByVal context As ChunkedOperationContext, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UpgradeCategoryItems", New Object() {context}, callback, asyncState)
    End Function
    
    Public Function EndUpgradeCategoryItems(ByVal asyncResult As System.IAsyncResult) As CategoryItemsUpgradeInfo
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),CategoryItemsUpgradeInfo)
    End Function
    
    Public Overloads Sub UpgradeCategoryItemsAsync(ByVal context As ChunkedOperationContext)
        Me.UpgradeCategoryItemsAsync(context, Nothing)
    End Sub
    
    ''' <summary>
    ''' A context shared between two pending async calls is serialized separately for each request,
    ''' since each InvokeAsync serializes its own argument array.
    ''' </summary>
    Public Overloads Sub UpgradeCategoryItemsAsync(ByVal context As ChunkedOperationContext, ByVal userState As Object)
        If (Me.UpgradeCategoryItemsOperationCompleted Is Nothing) Then
            Me.UpgradeCategoryItemsOperationCompleted = AddressOf Me.OnUpgradeCategoryItemsOperationCompleted
        End If
        Me.InvokeAsync("UpgradeCategoryItems", New Object() {context}, Me.UpgradeCategoryItemsOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpgradeCategoryItemsOperationCompleted(ByVal arg As Object)
        ' No handler means the CategoryItemsUpgradeInfo from this step is lost.
        If (Not (Me.UpgradeCategoryItemsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UpgradeCategoryItemsCompleted(Me, New UpgradeCategoryItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends only a parent ID and a nodeType string and returns a Node. The proxy passes nodeType
    ''' through without checking it.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetNodeTemplate", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetNodeTemplate(ByVal parentID As Integer, ByVal nodeType As String) As Node
        ' Two values, parentID first; swapping their order would put an integer where a string is
        ' expected.
        Dim results() As Object = Me.Invoke("GetNodeTemplate", New Object() {parentID, nodeType})
        Return CType(results(0),Node)
    End Function
    
    ''' <summary>
    ''' The End call for this pair casts the first result to Node, just as the blocking call does.
    ''' </summary>
    Public Function BeginGetNodeTemplate(ByVal parentID As Integer, ByVal nodeType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetNodeTemplate", New Object() {parentID, nodeType}, callback, asyncState)
    End Function
    
    Public Function EndGetNodeTemplate(ByVal asyncResult As System.IAsyncResult) As Node
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node)
    End Function
    
    Public Overloads Sub GetNodeTemplateAsync(ByVal parentID As Integer, ByVal nodeType As String)
        Me.GetNodeTemplateAsync(parentID, nodeType, Nothing)
    End Sub
    
    Public Overloads Sub GetNodeTemplateAsync(ByVal parentID As Integer, ByVal nodeType As String, ByVal userState As Object)
        If (Me.GetNodeTemplateOperationCompleted Is Nothing) Then
            Me.GetNodeTemplateOperationCompleted = AddressOf Me.OnGetNodeTemplateOperationCompleted
        End If
        ' Same two-value order as GetNodeTemplate.
        Me.InvokeAsync("GetNodeTemplate", New Object() {parentID, nodeType}, Me.GetNodeTemplateOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetNodeTemplateOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetNodeTemplateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetNodeTemplateCompleted(Me, New GetNodeTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes no arguments and returns a string array. The return attribute on the signature
    ''' controls how that array is read.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetNodeTypes", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetNodeTypes() As <System.Xml.Serialization.XmlElementAttribute("GetNodeTypesResult", IsNullable:=true)> String()
        ' New Object(-1) {} is an array with upper bound -1, that is, no elements. The wrapped
        ' style then sends an empty GetNodeTypes element.
        Dim results() As Object = Me.Invoke("GetNodeTypes", New Object(-1) {})
        ' The array is read from repeated GetNodeTypesResult elements with no wrapper. IsNullable
        ' turns an element marked nil into a Nothing entry.
        Return CType(results(0),String())
    End Function
    
    Public Function BeginGetNodeTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same empty argument array as the blocking call; only the callback and asyncState differ.
        Return Me.BeginInvoke("GetNodeTypes", New Object(-1) {}, callback, asyncState)
    End Function
    
    Public Function EndGetNodeTypes(ByVal asyncResult As System.IAsyncResult) As String()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' A response with no result value gives Nothing rather than an empty array, so callers
        ' should check before looping over it.
        Return CType(results(0),String())
    End Function
    
    Public Overloads Sub GetNodeTypesAsync()
        Me.GetNodeTypesAsync(Nothing)
    End Sub
    
    Public Overloads Sub GetNodeTypesAsync(ByVal userState As Object)
        If (Me.GetNodeTypesOperationCompleted Is Nothing) Then
            Me.GetNodeTypesOperationCompleted = AddressOf Me.OnGetNodeTypesOperationCompleted
        End If
        ' The zero-length array is needed even with no parameters, because InvokeAsync takes the
        ' argument list as an array.
        Me.InvokeAsync("GetNodeTypes", New Object(-1) {}, Me.GetNodeTypesOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetNodeTypesOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetNodeTypesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetNodeTypesCompleted(Me, New GetNodeTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The whole Node object is serialized as the request body. The server's Node comes back as a
    ''' newly deserialized object, and the argument passed in is not updated from it.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/CreateNode", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CreateNode(ByVal node As Node) As Node
        ' Node fields the caller leaves at Nothing are serialized however the Node type's XML
        ' settings direct; this method adds nothing.
        Dim results() As Object = Me.Invoke("CreateNode", New Object() {node})
        Return CType(results(0),Node)
    End Function
    
    ''' <summary>
    ''' Serialization happens inside BeginInvoke, so changes made to node after this returns may or
    ''' may not reach the request.
    ''' </summary>
    Public Function BeginCreateNode(ByVal node As Node, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CreateNode", New Object() {node}, callback, asyncState)
    End Function
    
    Public Function EndCreateNode(ByVal asyncResult As System.IAsyncResult) As Node
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node)
    End Function
    
    Public Overloads Sub CreateNodeAsync(ByVal node As Node)
        Me.CreateNodeAsync(node, Nothing)
    End Sub
    
    Public Overloads Sub CreateNodeAsync(ByVal node As Node, ByVal userState As Object)
        If (Me.CreateNodeOperationCompleted Is Nothing) Then
            Me.CreateNodeOperationCompleted = AddressOf Me.OnCreateNodeOperationCompleted
        End If
        ' Single-element array; its one entry is the node argument.
        Me.InvokeAsync("CreateNode", New Object() {node}, Me.CreateNodeOperationCompleted, userState)
    End Sub
    
    Private Sub OnCreateNodeOperationCompleted(ByVal arg As Object)
        If (Not (Me.CreateNodeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CreateNodeCompleted(Me, New CreateNodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends a node description and an attachment together in one request and returns the resulting
    ''' Node.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/CreateNodeAndVersion", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CreateNodeAndVersion(ByVal node As Node, ByVal attach As Attachment) As Node
        ' node comes first and attach second; the order must match the parameters of this method
        ' and of BeginCreateNodeAndVersion.
        Dim results() As Object = Me.Invoke("CreateNodeAndVersion", New Object() {node, attach})
        Return CType(results(0),Node)
    End Function
    
    Public Function BeginCreateNodeAndVersion(ByVal node As Node, ByVal attach As Attachment, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CreateNodeAndVersion", New Object() {node, attach}, callback, asyncState)
    End Function
    
    Public Function EndCreateNodeAndVersion(ByVal asyncResult As System.IAsyncResult) As Node
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node)
    End Function
    
    Public Overloads Sub CreateNodeAndVersionAsync(ByVal node As Node, ByVal attach As Attachment)
        Me.CreateNodeAndVersionAsync(node, attach, Nothing)
    End Sub
    
    Public Overloads Sub CreateNodeAndVersionAsync(ByVal node As Node, ByVal attach As Attachment, ByVal userState As Object)
        If (Me.CreateNodeAndVersionOperationCompleted Is Nothing) Then
            Me.CreateNodeAndVersionOperationCompleted = AddressOf Me.OnCreateNodeAndVersionOperationCompleted
        End If
        ' The attach argument is held in the argument array until the request is serialized.
        Me.InvokeAsync("CreateNodeAndVersion", New Object() {node, attach}, Me.CreateNodeAndVersionOperationCompleted, userState)
    End Sub
    
    Private Sub OnCreateNodeAndVersionOperationCompleted(ByVal arg As Object)
        If (Not (Me.CreateNodeAndVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CreateNodeAndVersionCompleted(Me, New CreateNodeAndVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes only a node, without an attachment, and the reply is a string rather than a Node.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/CreateNodeAndVersionContext", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CreateNodeAndVersionContext(ByVal node As Node) As String
        ' Single-argument request wrapped in a CreateNodeAndVersionContext element.
        Dim results() As Object = Me.Invoke("CreateNodeAndVersionContext", New Object() {node})
        ' The cast to String throws on any other type; Nothing passes through.
        Return CType(results(0),String)
    End Function
    
    Public Function BeginCreateNodeAndVersionContext(ByVal node As Node, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CreateNodeAndVersionContext", New Object() {node}, callback, asyncState)
    End Function
    
    Public Function EndCreateNodeAndVersionContext(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub CreateNodeAndVersionContextAsync(ByVal node As Node)
        Me.CreateNodeAndVersionContextAsync(node, Nothing)
    End Sub
    
    ''' <summary>
    ''' The context string arrives in the completed event's Results, not as a return value.
    ''' </summary>
    Public Overloads Sub CreateNodeAndVersionContextAsync(ByVal node As Node, ByVal userState As Object)
        If (Me.CreateNodeAndVersionContextOperationCompleted Is Nothing) Then
            Me.CreateNodeAndVersionContextOperationCompleted = AddressOf Me.OnCreateNodeAndVersionContextOperationCompleted
        End If
        Me.InvokeAsync("CreateNodeAndVersionContext", New Object() {node}, Me.CreateNodeAndVersionContextOperationCompleted, userState)
    End Sub
    
    Private Sub OnCreateNodeAndVersionContextOperationCompleted(ByVal arg As Object)
        ' Without a handler, the returned context string is discarded.
        If (Not (Me.CreateNodeAndVersionContextCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CreateNodeAndVersionContextCompleted(Me, New CreateNodeAndVersionContextCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Looks up one node by ID. The header round trip still happens, so even a read refreshes
    ''' OTAuthenticationValue from the response.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetNode", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetNode(ByVal ID As Integer) As Node
        ' ID is the only value sent; no check is made that it is positive.
        Dim results() As Object = Me.Invoke("GetNode", New Object() {ID})
        ' Nothing passes through the cast unchanged, so callers should test the result before
        ' using it.
        Return CType(results(0),Node)
    End Function
    
    ''' <summary>
    ''' Starts the GetNode request and returns at once. The result must be read by passing this
    ''' IAsyncResult to the matching End call.
    ''' </summary>
    Public Function BeginGetNode(ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same one-element argument array as the blocking GetNode, serialized with that method's
        ' settings found by name.
        Return Me.BeginInvoke("GetNode", New Object() {ID}, callback, asyncState)
    End Function
    
End Class

' Wraps the document-management SOAP service's node lookups, attribute-group and category
' definitions and rendition listing as client calls on a SoapHttpClientProtocol subclass. Each
' operation has up to three forms that all resolve to one SOAP method through its name string: a
' blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an
' event-based call through InvokeAsync whose completion handler raises a typed Completed event.
' The framework builds every request from the attributes on the method named in that string, so
' the Begin and Async forms depend on the tagged blocking method even though they carry no
' attributes themselves. Every tagged method here sends and receives the OTAuthenticationValue
' header, so all calls on one instance read and update that same member.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DocumentManagement
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Blocks until the request started by the matching BeginGetNode has finished, then returns the
    ''' first slot of the result array, which holds the return value. A SOAP fault or transport
    ''' error raised during the call is rethrown here, not in the callback.
    ''' </summary>
    Public Function EndGetNode(ByVal asyncResult As System.IAsyncResult) As Node
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' CType on a Nothing result yields Nothing, so a response that deserializes to no node
        ' comes back as Nothing rather than throwing; a result of another type, such as one from
        ' another operation's IAsyncResult, throws InvalidCastException.
        Return CType(results(0),Node)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState, so the GetNodeCompleted handler sees UserState as Nothing and
    ''' cannot tell two calls made through this overload apart by their state.
    ''' </summary>
    Public Overloads Sub GetNodeAsync(ByVal ID As Integer)
        Me.GetNodeAsync(ID, Nothing)
    End Sub
    
    Public Overloads Sub GetNodeAsync(ByVal ID As Integer, ByVal userState As Object)
        ' The completion delegate is created on first use and then reused for every later
        ' GetNodeAsync call on this instance; InvokeAsync needs a SendOrPostCallback that leads
        ' back into OnGetNodeOperationCompleted.
        If (Me.GetNodeOperationCompleted Is Nothing) Then
            Me.GetNodeOperationCompleted = AddressOf Me.OnGetNodeOperationCompleted
        End If
        ' userState identifies this call to CancelAsync. A userState that a still-pending call
        ' already holds makes this call fail with an ArgumentException in the completed event's
        ' Error, so concurrent calls need distinct state objects. Completion is raised through
        ' the synchronization context captured when the call starts.
        Me.InvokeAsync("GetNode", New Object() {ID}, Me.GetNodeOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Turns the framework's untyped completion argument into GetNodeCompletedEventArgs, carrying
    ''' over results, error, cancel flag and user state unchanged, and raises GetNodeCompleted.
    ''' </summary>
    Private Sub OnGetNodeOperationCompleted(ByVal arg As Object)
        ' GetNodeCompletedEvent is the hidden delegate field Visual Basic generates for the
        ' GetNodeCompleted event; it is Nothing while no handler is attached, and in that case the
        ' typed args are never built.
        If (Not (Me.GetNodeCompletedEvent) Is Nothing) Then
            ' SendOrPostCallback only carries an Object, so the cast is needed; the argument
            ' InvokeAsync hands back is an InvokeCompletedEventArgs, and anything else would throw
            ' InvalidCastException here.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetNodeCompleted(Me, New GetNodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Direction InOut writes this instance's OTAuthenticationValue member into the request header
    ''' and assigns that member from the response header, so its value after a call can differ from
    ''' the one sent. Wrapped literal style makes the body a single element named after the method
    ''' in the service namespace, holding one literal element per parameter.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetNodes", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", _
     Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetNodes(<System.Xml.Serialization.XmlElementAttribute("IDs")> ByVal IDs() As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetNodesResult", IsNullable:=true)> Node()
        ' Invoke finds this method by the string "GetNodes" to read its SOAP and XML attributes
        ' and maps the object array onto its parameters by position. XmlElementAttribute writes
        ' the array as a flat run of IDs elements with no wrapper, so {5, 9} goes out as two IDs
        ' elements holding 5 and 9.
        Dim results() As Object = Me.Invoke("GetNodes", New Object() {IDs})
        ' Slot 0 is the return value; out or ByRef parameters would follow it in the array, and
        ' this method has none.
        Return CType(results(0),Node())
    End Function
    
    ''' <summary>
    ''' Starts the same GetNodes request without blocking. asyncState is not sent to the service; it
    ''' only comes back through IAsyncResult.AsyncState. Each call must be paired with EndGetNodes
    ''' to collect the nodes or the exception.
    ''' </summary>
    Public Function BeginGetNodes(ByVal IDs() As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetNodes", New Object() {IDs}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Needs the IAsyncResult returned by BeginGetNodes: EndInvoke reads the method from that
    ''' result, so one from BeginGetRootNode would yield a single Node, and the Node() cast below
    ''' would throw InvalidCastException.
    ''' </summary>
    Public Function EndGetNodes(ByVal asyncResult As System.IAsyncResult) As Node()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node())
    End Function
    
    ''' <summary>
    ''' Same as the two-argument overload with Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetNodesAsync(ByVal IDs() As Integer)
        Me.GetNodesAsync(IDs, Nothing)
    End Sub
    
    Public Overloads Sub GetNodesAsync(ByVal IDs() As Integer, ByVal userState As Object)
        ' Caching the delegate means repeated GetNodesAsync calls share one SendOrPostCallback
        ' instead of allocating a new one per call.
        If (Me.GetNodesOperationCompleted Is Nothing) Then
            Me.GetNodesOperationCompleted = AddressOf Me.OnGetNodesOperationCompleted
        End If
        ' Passing "GetNodes" makes InvokeAsync serialize IDs by the attributes on GetNodes,
        ' exactly as the blocking call does; the outcome later arrives in
        ' OnGetNodesOperationCompleted.
        Me.InvokeAsync("GetNodes", New Object() {IDs}, Me.GetNodesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs once per GetNodesAsync call whether it succeeded, failed or was cancelled. Those
    ''' outcomes travel in Error and Cancelled rather than as thrown exceptions, so handlers have to
    ''' check them before using the nodes.
    ''' </summary>
    Private Sub OnGetNodesOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetNodesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetNodesCompleted(Me, New GetNodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' rootType has no IsNullable setting, so a Nothing value is left out of the request instead of
    ''' being sent as a nil element, unlike the nullable arrays further down.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetRootNode", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", _
     Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetRootNode(ByVal rootType As String) As Node
        ' rootType fills the only parameter slot; the "GetRootNode" string must keep matching this
        ' method's name or Invoke cannot find the attributes that shape the request.
        Dim results() As Object = Me.Invoke("GetRootNode", New Object() {rootType})
        Return CType(results(0),Node)
    End Function
    
    ''' <summary>
    ''' Begin form of GetRootNode; the request is built from GetRootNode's attributes because
    ''' BeginInvoke is handed the same method name.
    ''' </summary>
    Public Function BeginGetRootNode(ByVal rootType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetRootNode", New Object() {rootType}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Blocks if the request is still running and rethrows any fault raised during it, so callers
    ''' that used the callback still have to call this inside their own error handling.
    ''' </summary>
    Public Function EndGetRootNode(ByVal asyncResult As System.IAsyncResult) As Node
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node)
    End Function
    
    Public Overloads Sub GetRootNodeAsync(ByVal rootType As String)
        Me.GetRootNodeAsync(rootType, Nothing)
    End Sub
    
    Public Overloads Sub GetRootNodeAsync(ByVal rootType As String, ByVal userState As Object)
        ' Built once, then reused by every later GetRootNodeAsync call on this instance.
        If (Me.GetRootNodeOperationCompleted Is Nothing) Then
            Me.GetRootNodeOperationCompleted = AddressOf Me.OnGetRootNodeOperationCompleted
        End If
        Me.InvokeAsync("GetRootNode", New Object() {rootType}, Me.GetRootNodeOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Skips building GetRootNodeCompletedEventArgs when nothing is subscribed to
    ''' GetRootNodeCompleted; otherwise passes the framework's results through unchanged.
    ''' </summary>
    Private Sub OnGetRootNodeOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetRootNodeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetRootNodeCompleted(Me, New GetRootNodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The request sends parentID before name because the element order follows this parameter
    ''' list.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetNodeByName", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", _
     Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetNodeByName(ByVal parentID As Integer, ByVal name As String) As Node
        ' The object array must list values in parameter order: {12, "Reports"} sends parentID 12
        ' and name Reports, while swapping them would put a string into the Integer slot and fail
        ' during serialization.
        Dim results() As Object = Me.Invoke("GetNodeByName", New Object() {parentID, name})
        Return CType(results(0),Node)
    End Function
    
    ''' <summary>
    ''' BeginInvoke maps {parentID, name} onto GetNodeByName by position as well, so the Begin form
    ''' must keep the same order as the blocking call.
    ''' </summary>
    Public Function BeginGetNodeByName(ByVal parentID As Integer, ByVal name As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetNodeByName", New Object() {parentID, name}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns Nothing when the response holds no node, and rethrows any error the call raised.
    ''' </summary>
    Public Function EndGetNodeByName(ByVal asyncResult As System.IAsyncResult) As Node
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node)
    End Function
    
    Public Overloads Sub GetNodeByNameAsync(ByVal parentID As Integer, ByVal name As String)
        Me.GetNodeByNameAsync(parentID, name, Nothing)
    End Sub
    
    ''' <summary>
    ''' Both lookup values and userState travel together; userState stays on the client and only
    ''' reappears in the completed event.
    ''' </summary>
    Public Overloads Sub GetNodeByNameAsync(ByVal parentID As Integer, ByVal name As String, ByVal userState As Object)
        If (Me.GetNodeByNameOperationCompleted Is Nothing) Then
            Me.GetNodeByNameOperationCompleted = AddressOf Me.OnGetNodeByNameOperationCompleted
        End If
        ' The outcome is delivered to OnGetNodeByNameOperationCompleted through the cached
        ' delegate.
        Me.InvokeAsync("GetNodeByName", New Object() {parentID, name}, Me.GetNodeByNameOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Wraps the untyped completion argument as GetNodeByNameCompletedEventArgs for
    ''' GetNodeByNameCompleted subscribers.
    ''' </summary>
    Private Sub OnGetNodeByNameOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetNodeByNameCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetNodeByNameCompleted(Me, New GetNodeByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' A single nickname string without IsNullable, so Nothing is omitted from the request rather
    ''' than sent as nil.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetNodeByNickname", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", _
     Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetNodeByNickname(ByVal nickname As String) As Node
        ' The string "GetNodeByNickname" ties this call to the method's own attributes; nickname
        ' is the only slot.
        Dim results() As Object = Me.Invoke("GetNodeByNickname", New Object() {nickname})
        Return CType(results(0),Node)
    End Function
    
    ''' <summary>
    ''' Begin form; the request body is the same as the blocking call's because both resolve to
    ''' GetNodeByNickname.
    ''' </summary>
    Public Function BeginGetNodeByNickname(ByVal nickname As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetNodeByNickname", New Object() {nickname}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Cast of the first result slot; a nodeless response gives Nothing.
    ''' </summary>
    Public Function EndGetNodeByNickname(ByVal asyncResult As System.IAsyncResult) As Node
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node)
    End Function
    
    Public Overloads Sub GetNodeByNicknameAsync(ByVal nickname As String)
        Me.GetNodeByNicknameAsync(nickname, Nothing)
    End Sub
    
    ''' <summary>
    ''' The delegate check runs on each call but assigns only the first time, so later calls reuse
    ''' it.
    ''' </summary>
    Public Overloads Sub GetNodeByNicknameAsync(ByVal nickname As String, ByVal userState As Object)
        If (Me.GetNodeByNicknameOperationCompleted Is Nothing) Then
            Me.GetNodeByNicknameOperationCompleted = AddressOf Me.OnGetNodeByNicknameOperationCompleted
        End If
        Me.InvokeAsync("GetNodeByNickname", New Object() {nickname}, Me.GetNodeByNicknameOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handlers of GetNodeByNicknameCompleted receive the outcome through typed args; nothing is
    ''' built while no handler is attached.
    ''' </summary>
    Private Sub OnGetNodeByNicknameOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetNodeByNicknameCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetNodeByNicknameCompleted(Me, New GetNodeByNicknameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' With IsNullable set on the nicknames array, each Nothing entry goes out as an element marked
    ''' nil instead of being dropped, so {"a", Nothing, "b"} is sent as three nicknames elements
    ''' with the middle one nil. The result array is read back the same way, so nil elements become
    ''' Nothing entries.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetNodesByNickname", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", _
     Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetNodesByNickname(<System.Xml.Serialization.XmlElementAttribute("nicknames", IsNullable:=true)> ByVal nicknames() As String) As <System.Xml.Serialization.XmlElementAttribute("GetNodesByNicknameResult", IsNullable:=true)> Node()
        ' The whole array fills one parameter slot; the serializer, not this code, expands it into
        ' repeated nicknames elements.
        Dim results() As Object = Me.Invoke("GetNodesByNickname", New Object() {nicknames})
        Return CType(results(0),Node())
    End Function
    
    ''' <summary>
    ''' Begin form of the batch nickname lookup; results are collected only through
    ''' EndGetNodesByNickname.
    ''' </summary>
    Public Function BeginGetNodesByNickname(ByVal nicknames() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetNodesByNickname", New Object() {nicknames}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Casts the first slot to Node(); a call whose IAsyncResult came from a single-node operation
    ''' fails here with InvalidCastException.
    ''' </summary>
    Public Function EndGetNodesByNickname(ByVal asyncResult As System.IAsyncResult) As Node()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node())
    End Function
    
    Public Overloads Sub GetNodesByNicknameAsync(ByVal nicknames() As String)
        Me.GetNodesByNicknameAsync(nicknames, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same delegate caching as the other async forms, keyed to
    ''' OnGetNodesByNicknameOperationCompleted.
    ''' </summary>
    Public Overloads Sub GetNodesByNicknameAsync(ByVal nicknames() As String, ByVal userState As Object)
        If (Me.GetNodesByNicknameOperationCompleted Is Nothing) Then
            Me.GetNodesByNicknameOperationCompleted = AddressOf Me.OnGetNodesByNicknameOperationCompleted
        End If
        Me.InvokeAsync("GetNodesByNickname", New Object() {nicknames}, Me.GetNodesByNicknameOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises GetNodesByNicknameCompleted only when a handler is attached.
    ''' </summary>
    Private Sub OnGetNodesByNicknameOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetNodesByNicknameCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetNodesByNicknameCompleted(Me, New GetNodesByNicknameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' rootID is a plain Integer and always sent; pathElements is nullable, so Nothing entries in
    ''' the path are written as nil elements.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetNodeByPath", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", _
     Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetNodeByPath(ByVal rootID As Integer, <System.Xml.Serialization.XmlElementAttribute("pathElements", IsNullable:=true)> ByVal pathElements() As String) As Node
        ' The path array keeps its order on the wire: rootID 7 with {"Projects", "Plans"} sends
        ' rootID 7 followed by two pathElements elements in that order, so reversing the array
        ' describes a different path.
        Dim results() As Object = Me.Invoke("GetNodeByPath", New Object() {rootID, pathElements})
        Return CType(results(0),Node)
    End Function
    
    ''' <summary>
    ''' Begin form; the two values must stay in the order {rootID, pathElements} to map onto
    ''' GetNodeByPath's parameters.
    ''' </summary>
    Public Function BeginGetNodeByPath(ByVal rootID As Integer, ByVal pathElements() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetNodeByPath", New Object() {rootID, pathElements}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the node found for the path, Nothing if the response holds none, or rethrows the
    ''' call's error.
    ''' </summary>
    Public Function EndGetNodeByPath(ByVal asyncResult As System.IAsyncResult) As Node
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node)
    End Function
    
    Public Overloads Sub GetNodeByPathAsync(ByVal rootID As Integer, ByVal pathElements() As String)
        Me.GetNodeByPathAsync(rootID, pathElements, Nothing)
    End Sub
    
    ''' <summary>
    ''' userState is kept only on the client and handed back in GetNodeByPathCompleted.
    ''' </summary>
    Public Overloads Sub GetNodeByPathAsync(ByVal rootID As Integer, ByVal pathElements() As String, ByVal userState As Object)
        If (Me.GetNodeByPathOperationCompleted Is Nothing) Then
            Me.GetNodeByPathOperationCompleted = AddressOf Me.OnGetNodeByPathOperationCompleted
        End If
        ' Resolves to GetNodeByPath's attributes, so pathElements is serialized with the same
        ' nullable rule as the blocking call.
        Me.InvokeAsync("GetNodeByPath", New Object() {rootID, pathElements}, Me.GetNodeByPathOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Converts the untyped completion argument into GetNodeByPathCompletedEventArgs when a handler
    ''' is attached.
    ''' </summary>
    Private Sub OnGetNodeByPathOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetNodeByPathCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetNodeByPathCompleted(Me, New GetNodeByPathCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Both type and key are non-nullable strings, so either one left as Nothing is omitted from
    ''' the request; the response is read into an AttributeGroup.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetAttributeGroupTemplate", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", _
     Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetAttributeGroupTemplate(ByVal type As String, ByVal key As String) As AttributeGroup
        ' Values go in the order {type, key}, matching the parameter list; swapping them would
        ' send each value under the other element name.
        Dim results() As Object = Me.Invoke("GetAttributeGroupTemplate", New Object() {type, key})
        Return CType(results(0),AttributeGroup)
    End Function
    
    Public Function BeginGetAttributeGroupTemplate(ByVal type As String, ByVal key As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetAttributeGroupTemplate", New Object() {type, key}, callback, asyncState)
    End Function
    
    Public Function EndGetAttributeGroupTemplate(ByVal asyncResult As System.IAsyncResult) As AttributeGroup
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),AttributeGroup)
    End Function
    
    Public Overloads Sub GetAttributeGroupTemplateAsync(ByVal type As String, ByVal key As String)
        Me.GetAttributeGroupTemplateAsync(type, key, Nothing)
    End Sub
    
    Public Overloads Sub GetAttributeGroupTemplateAsync(ByVal type As String, ByVal key As String, ByVal userState As Object)
        If (Me.GetAttributeGroupTemplateOperationCompleted Is Nothing) Then
            Me.GetAttributeGroupTemplateOperationCompleted = AddressOf Me.OnGetAttributeGroupTemplateOperationCompleted
        End If
        Me.InvokeAsync("GetAttributeGroupTemplate", New Object() {type, key}, Me.GetAttributeGroupTemplateOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetAttributeGroupTemplateOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetAttributeGroupTemplateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetAttributeGroupTemplateCompleted(Me, New GetAttributeGroupTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same request shape as GetAttributeGroupTemplate; the two differ only in the method string
    ''' and in reading the response into AttributeGroupDefinition rather than AttributeGroup.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetAttributeGroupDefinition", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", _
     Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetAttributeGroupDefinition(ByVal type As String, ByVal key As String) As AttributeGroupDefinition
        ' The cast must match the declared return type, since the serializer produced the object
        ' from this method's return type.
        Dim results() As Object = Me.Invoke("GetAttributeGroupDefinition", New Object() {type, key})
        Return CType(results(0),AttributeGroupDefinition)
    End Function
    
    Public Function BeginGetAttributeGroupDefinition(ByVal type As String, ByVal key As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetAttributeGroupDefinition", New Object() {type, key}, callback, asyncState)
    End Function
    
    Public Function EndGetAttributeGroupDefinition(ByVal asyncResult As System.IAsyncResult) As AttributeGroupDefinition
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),AttributeGroupDefinition)
    End Function
    
    Public Overloads Sub GetAttributeGroupDefinitionAsync(ByVal type As String, ByVal key As String)
        Me.GetAttributeGroupDefinitionAsync(type, key, Nothing)
    End Sub
    
    Public Overloads Sub GetAttributeGroupDefinitionAsync(ByVal type As String, ByVal key As String, ByVal userState As Object)
        ' The cached delegate leads to OnGetAttributeGroupDefinitionOperationCompleted for every
        ' async call of this operation.
        If (Me.GetAttributeGroupDefinitionOperationCompleted Is Nothing) Then
            Me.GetAttributeGroupDefinitionOperationCompleted = AddressOf Me.OnGetAttributeGroupDefinitionOperationCompleted
        End If
        Me.InvokeAsync("GetAttributeGroupDefinition", New Object() {type, key}, Me.GetAttributeGroupDefinitionOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetAttributeGroupDefinitionOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetAttributeGroupDefinitionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetAttributeGroupDefinitionCompleted(Me, New GetAttributeGroupDefinitionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Looks up by a single Integer categoryID and reads the response into the same
    ''' AttributeGroupDefinition type the type/key lookup returns.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetCategoryDefinition", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", _
     Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetCategoryDefinition(ByVal categoryID As Integer) As AttributeGroupDefinition
        ' categoryID is a value type, so it is always present in the request.
        Dim results() As Object = Me.Invoke("GetCategoryDefinition", New Object() {categoryID})
        Return CType(results(0),AttributeGroupDefinition)
    End Function
    
    Public Function BeginGetCategoryDefinition(ByVal categoryID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCategoryDefinition", New Object() {categoryID}, callback, asyncState)
    End Function
    
    Public Function EndGetCategoryDefinition(ByVal asyncResult As System.IAsyncResult) As AttributeGroupDefinition
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),AttributeGroupDefinition)
    End Function
    
    Public Overloads Sub GetCategoryDefinitionAsync(ByVal categoryID As Integer)
        Me.GetCategoryDefinitionAsync(categoryID, Nothing)
    End Sub
    
    Public Overloads Sub GetCategoryDefinitionAsync(ByVal categoryID As Integer, ByVal userState As Object)
        If (Me.GetCategoryDefinitionOperationCompleted Is Nothing) Then
            Me.GetCategoryDefinitionOperationCompleted = AddressOf Me.OnGetCategoryDefinitionOperationCompleted
        End If
        Me.InvokeAsync("GetCategoryDefinition", New Object() {categoryID}, Me.GetCategoryDefinitionOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetCategoryDefinitionOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCategoryDefinitionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCategoryDefinitionCompleted(Me, New GetCategoryDefinitionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The batch form sends categoryIDs as a flat run of categoryIDs elements; the result array is
    ''' nullable, so nil entries in the response become Nothing items.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetCategoryDefinitions", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", _
     Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetCategoryDefinitions(<System.Xml.Serialization.XmlElementAttribute("categoryIDs")> ByVal categoryIDs() As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetCategoryDefinitionsResult", IsNullable:=true)> AttributeGroupDefinition()
        ' For {3, 8} the request carries two categoryIDs elements, and the response is cast to
        ' AttributeGroupDefinition().
        Dim results() As Object = Me.Invoke("GetCategoryDefinitions", New Object() {categoryIDs})
        Return CType(results(0),AttributeGroupDefinition())
    End Function
    
    Public Function BeginGetCategoryDefinitions(ByVal categoryIDs() As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCategoryDefinitions", New Object() {categoryIDs}, callback, asyncState)
    End Function
    
    Public Function EndGetCategoryDefinitions(ByVal asyncResult As System.IAsyncResult) As AttributeGroupDefinition()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),AttributeGroupDefinition())
    End Function
    
    Public Overloads Sub GetCategoryDefinitionsAsync(ByVal categoryIDs() As Integer)
        Me.GetCategoryDefinitionsAsync(categoryIDs, Nothing)
    End Sub
    
    Public Overloads Sub GetCategoryDefinitionsAsync(ByVal categoryIDs() As Integer, ByVal userState As Object)
        If (Me.GetCategoryDefinitionsOperationCompleted Is Nothing) Then
            Me.GetCategoryDefinitionsOperationCompleted = AddressOf Me.OnGetCategoryDefinitionsOperationCompleted
        End If
        Me.InvokeAsync("GetCategoryDefinitions", New Object() {categoryIDs}, Me.GetCategoryDefinitionsOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetCategoryDefinitionsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCategoryDefinitionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCategoryDefinitionsCompleted(Me, New GetCategoryDefinitionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the same categoryID as GetCategoryDefinition but reads the response into an
    ''' AttributeGroup, the type GetAttributeGroupTemplate returns.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetCategoryTemplate", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", _
     Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetCategoryTemplate(ByVal categoryID As Integer) As AttributeGroup
        ' Slot 0 holds the deserialized AttributeGroup, or Nothing when the response carries none.
        Dim results() As Object = Me.Invoke("GetCategoryTemplate", New Object() {categoryID})
        Return CType(results(0),AttributeGroup)
    End Function
    
    Public Function BeginGetCategoryTemplate(ByVal categoryID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCategoryTemplate", New Object() {categoryID}, callback, asyncState)
    End Function
    
    Public Function EndGetCategoryTemplate(ByVal asyncResult As System.IAsyncResult) As AttributeGroup
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),AttributeGroup)
    End Function
    
    Public Overloads Sub GetCategoryTemplateAsync(ByVal categoryID As Integer)
        Me.GetCategoryTemplateAsync(categoryID, Nothing)
    End Sub
    
    Public Overloads Sub GetCategoryTemplateAsync(ByVal categoryID As Integer, ByVal userState As Object)
        If (Me.GetCategoryTemplateOperationCompleted Is Nothing) Then
            Me.GetCategoryTemplateOperationCompleted = AddressOf Me.OnGetCategoryTemplateOperationCompleted
        End If
        Me.InvokeAsync("GetCategoryTemplate", New Object() {categoryID}, Me.GetCategoryTemplateOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetCategoryTemplateOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCategoryTemplateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCategoryTemplateCompleted(Me, New GetCategoryTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends nodeID and versionNum, both Integers and therefore always present, and reads the
    ''' result as a Version array from the ListRenditionsResult elements.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut), _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/ListRenditions", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", _
     Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function ListRenditions(ByVal nodeID As Integer, ByVal versionNum As Integer) As <System.Xml.Serialization.XmlElementAttribute("ListRenditionsResult", IsNullable:=true)> Version()
        ' The object array order {nodeID, versionNum} must follow the parameter list, since both
        ' are Integers and a swap would still serialize but ask about the wrong node and version.
        Dim results() As Object = Me.Invoke("ListRenditions", New Object() {nodeID, versionNum})
        Return CType(results(0),Version())
    End Function
    
    ''' <summary>
    ''' Begin form of ListRenditions; BeginInvoke maps the two values by position as the blocking
    ''' call does.
    ''' </summary>
    Public Function BeginListRenditions(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ListRenditions", New Object() {nodeID, versionNum}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Blocks until the request finishes and casts the first slot to Version(); an IAsyncResult
    ''' from a single-object operation makes this cast throw.
    ''' </summary>
    Public Function EndListRenditions(ByVal asyncResult As System.IAsyncResult) As Version()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Version())
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState, leaving UserState empty in ListRenditionsCompleted.
    ''' </summary>
    Public Overloads Sub ListRenditionsAsync(ByVal nodeID As Integer, ByVal versionNum As Integer)
        Me.ListRenditionsAsync(nodeID, versionNum, Nothing)
    End Sub
    
    ''' <summary>
    ''' userState follows the same rule as the other async calls: a value already held by a
    ''' pending call makes this call fail with an ArgumentException in the completed event.
    ''' </summary>
    Public Overloads Sub ListRenditionsAsync(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal userState As Object)
        ' Assigns ListRenditionsOperationCompleted only when it is Nothing, so the first async
        ' call creates it and later ones reuse it.
        If (Me.ListRenditionsOperationCompleted Is Nothing) Then
            Me.ListRenditionsOperationCompleted = AddressOf Me.OnListRenditionsOperationCompleted
        End If
        ' Serializes through ListRenditions' attributes because of the method string, and delivers
        ' the outcome to the cached delegate.
        Me.InvokeAsync("ListRenditions", New Object() {nodeID, versionNum}, Me.ListRenditionsOperationCompleted, userState)
    End Sub
    
End Class

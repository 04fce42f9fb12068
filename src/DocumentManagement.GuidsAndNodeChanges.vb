' Client calls to a remote document-management SOAP service. They cover multilingual metadata,
' conversion between node or version IDs and GUID strings, renaming, repositioning, rearranging,
' reserving and unreserving nodes, and fetching a version or its contents. Each operation has one
' shape. A blocking method calls Invoke with the operation name and an argument array. A Begin/End
' pair wraps the same call in the IAsyncResult pattern. An ...Async pair starts InvokeAsync with a
' completion delegate that is cached on first use, and its handler raises the matching Completed
' event. Every call on an instance reads and rewrites the same OTAuthenticationValue header
' member.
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
    ''' Completes a call started with BeginInvoke for GetAllMultilingualMetadata. EndInvoke blocks
    ''' until the reply arrives and rethrows any failure it recorded. Slot 0 of the result array
    ''' holds the deserialized return value, and CType turns a missing value into Nothing instead of
    ''' throwing.
    ''' </summary>
    Public Function EndGetAllMultilingualMetadata(ByVal asyncResult As System.IAsyncResult) As MultilingualMetadata()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),MultilingualMetadata())
    End Function

    ''' <summary>
    ''' Forwards with Nothing as userState, so the Completed handler sees Nothing in UserState and
    ''' cannot tell concurrent calls apart by it.
    ''' </summary>
    Public Overloads Sub GetAllMultilingualMetadataAsync(ByVal nodeID As Integer)
        Me.GetAllMultilingualMetadataAsync(nodeID, Nothing)
    End Sub

    Public Overloads Sub GetAllMultilingualMetadataAsync(ByVal nodeID As Integer, ByVal userState As Object)
        ' The delegate is built once and kept in a field, so repeated calls reuse it instead of
        ' allocating a new delegate per request.
        If (Me.GetAllMultilingualMetadataOperationCompleted Is Nothing) Then
            Me.GetAllMultilingualMetadataOperationCompleted = AddressOf Me.OnGetAllMultilingualMetadataOperationCompleted
        End If
        ' InvokeAsync returns at once. The userState travels with the request and comes back in
        ' the event arguments, and a non-Nothing value also lets CancelAsync target this call.
        Me.InvokeAsync("GetAllMultilingualMetadata", New Object() {nodeID}, Me.GetAllMultilingualMetadataOperationCompleted, userState)
    End Sub

    Private Sub OnGetAllMultilingualMetadataOperationCompleted(ByVal arg As Object)
        ' GetAllMultilingualMetadataCompletedEvent is the hidden field Visual Basic generates
        ' behind the event. Testing it skips building event arguments when no handler is attached.
        If (Not (Me.GetAllMultilingualMetadataCompletedEvent) Is Nothing) Then
            ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast holds for
            ' every completion routed through the cached delegate.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed through unchanged, so a handler
            ' can check Error or Cancelled before it relies on the result.
            RaiseEvent GetAllMultilingualMetadataCompleted(Me, New GetAllMultilingualMetadataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' With the InOut header direction, the OTAuthenticationValue member is sent with the request
    ''' and replaced by the header in the reply. Wrapped, literal document style puts the arguments
    ''' as child elements of one element named after the operation, without SOAP encoding types.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetMultilingualMetadata", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetMultilingualMetadata(ByVal nodeID As Integer, <System.Xml.Serialization.XmlElementAttribute("languageCodes", IsNullable:=true)> ByVal languageCodes() As String) As <System.Xml.Serialization.XmlElementAttribute("GetMultilingualMetadataResult", IsNullable:=true)> MultilingualMetadata()
        ' Invoke matches arguments to parameters by position, so the array must keep the order
        ' nodeID, languageCodes. For example, (10, {"en", "de"}) sends nodeID 10 and two sibling
        ' languageCodes elements.
        Dim results() As Object = Me.Invoke("GetMultilingualMetadata", New Object() {nodeID, languageCodes})
        ' The reply element is named GetMultilingualMetadataResult, as the return attribute above
        ' states. An absent or nil result becomes Nothing through CType.
        Return CType(results(0),MultilingualMetadata())
    End Function

    ''' <summary>
    ''' Starts the same operation without blocking. The callback fires when the reply is ready, and
    ''' asyncState is available on the returned IAsyncResult.
    ''' </summary>
    Public Function BeginGetMultilingualMetadata(ByVal nodeID As Integer, ByVal languageCodes() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetMultilingualMetadata", New Object() {nodeID, languageCodes}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Must receive the IAsyncResult returned by BeginGetMultilingualMetadata. Errors from the call
    ''' are thrown here, not in Begin.
    ''' </summary>
    Public Function EndGetMultilingualMetadata(ByVal asyncResult As System.IAsyncResult) As MultilingualMetadata()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),MultilingualMetadata())
    End Function

    ''' <summary>
    ''' Leaves userState as Nothing, so the result is told apart only by the event sender and
    ''' arguments.
    ''' </summary>
    Public Overloads Sub GetMultilingualMetadataAsync(ByVal nodeID As Integer, ByVal languageCodes() As String)
        Me.GetMultilingualMetadataAsync(nodeID, languageCodes, Nothing)
    End Sub

    Public Overloads Sub GetMultilingualMetadataAsync(ByVal nodeID As Integer, ByVal languageCodes() As String, ByVal userState As Object)
        ' Creates the completion delegate on first use, so every call on this instance shares one
        ' delegate.
        If (Me.GetMultilingualMetadataOperationCompleted Is Nothing) Then
            Me.GetMultilingualMetadataOperationCompleted = AddressOf Me.OnGetMultilingualMetadataOperationCompleted
        End If
        ' The argument array has the same order as in the blocking call. If the order changed
        ' here, the service would receive the values under the wrong element names.
        Me.InvokeAsync("GetMultilingualMetadata", New Object() {nodeID, languageCodes}, Me.GetMultilingualMetadataOperationCompleted, userState)
    End Sub

    Private Sub OnGetMultilingualMetadataOperationCompleted(ByVal arg As Object)
        ' Checks the event's backing field, so the typed arguments are built only when a handler
        ' is listening.
        If (Not (Me.GetMultilingualMetadataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Unlike the GUID lookups' raw strings, this result reaches the handler inside
            ' GetMultilingualMetadataCompletedEventArgs, built from the Results array.
            RaiseEvent GetMultilingualMetadataCompleted(Me, New GetMultilingualMetadataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Returns the string the service reports as the GUID of a node given by integer ID. The header
    ''' and document-style attributes work as for the other operations in this class.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetNodeGUID", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetNodeGUID(ByVal nodeID As Integer) As String
        ' For example, GetNodeGUID(42) sends a request holding a single nodeID element with value
        ' 42 and blocks until the reply is parsed.
        Dim results() As Object = Me.Invoke("GetNodeGUID", New Object() {nodeID})
        ' CType on a missing string value yields Nothing, so callers should expect Nothing as well
        ' as a GUID string.
        Return CType(results(0),String)
    End Function

    Public Function BeginGetNodeGUID(ByVal nodeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Non-blocking form of GetNodeGUID. The asyncState is not sent to the service and only
        ' rides along on the IAsyncResult.
        Return Me.BeginInvoke("GetNodeGUID", New Object() {nodeID}, callback, asyncState)
    End Function

    Public Function EndGetNodeGUID(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits for completion if needed, so calling this early blocks rather than
        ' failing.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function

    Public Overloads Sub GetNodeGUIDAsync(ByVal nodeID As Integer)
        ' Convenience overload with no state object.
        Me.GetNodeGUIDAsync(nodeID, Nothing)
    End Sub

    Public Overloads Sub GetNodeGUIDAsync(ByVal nodeID As Integer, ByVal userState As Object)
        ' Lazy creation of the completion delegate means the first call pays the allocation and
        ' later calls reuse the field.
        If (Me.GetNodeGUIDOperationCompleted Is Nothing) Then
            Me.GetNodeGUIDOperationCompleted = AddressOf Me.OnGetNodeGUIDOperationCompleted
        End If
        ' Uses the operation name "GetNodeGUID", which Invoke-style calls resolve to the
        ' attributed GetNodeGUID method for its SOAP metadata.
        Me.InvokeAsync("GetNodeGUID", New Object() {nodeID}, Me.GetNodeGUIDOperationCompleted, userState)
    End Sub

    Private Sub OnGetNodeGUIDOperationCompleted(ByVal arg As Object)
        ' Without a subscriber the completion is dropped silently, including any error it carried.
        If (Not (Me.GetNodeGUIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The GUID string reaches handlers through GetNodeGUIDCompletedEventArgs, built from
            ' the raw Results array.
            RaiseEvent GetNodeGUIDCompleted(Me, New GetNodeGUIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Reverse lookup to GetNodeGUID. It takes a GUID string, for instance one returned by that
    ''' call, and returns the matching Node as deserialized by the service.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetNodeByGUID", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetNodeByGUID(ByVal guid As String) As Node
        ' The guid string is passed unchanged. No format check happens on the client, so a
        ' malformed value is rejected, if at all, only by the service.
        Dim results() As Object = Me.Invoke("GetNodeByGUID", New Object() {guid})
        ' Slot 0 holds the Node built by the XML serializer from the reply.
        Return CType(results(0),Node)
    End Function

    Public Function BeginGetNodeByGUID(ByVal guid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begins the lookup. Pair it with EndGetNodeByGUID on the returned IAsyncResult.
        Return Me.BeginInvoke("GetNodeByGUID", New Object() {guid}, callback, asyncState)
    End Function

    Public Function EndGetNodeByGUID(ByVal asyncResult As System.IAsyncResult) As Node
        ' Throws any SOAP fault or transport error that happened during the call begun above.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node)
    End Function

    Public Overloads Sub GetNodeByGUIDAsync(ByVal guid As String)
        Me.GetNodeByGUIDAsync(guid, Nothing)
    End Sub

    Public Overloads Sub GetNodeByGUIDAsync(ByVal guid As String, ByVal userState As Object)
        ' Same lazy delegate caching as the other ...Async methods. The field is shared by every
        ' GetNodeByGUIDAsync call on this instance.
        If (Me.GetNodeByGUIDOperationCompleted Is Nothing) Then
            Me.GetNodeByGUIDOperationCompleted = AddressOf Me.OnGetNodeByGUIDOperationCompleted
        End If
        ' Several requests can be outstanding at once. Distinct non-Nothing userState objects let
        ' the handler match each reply to its request.
        Me.InvokeAsync("GetNodeByGUID", New Object() {guid}, Me.GetNodeByGUIDOperationCompleted, userState)
    End Sub

    Private Sub OnGetNodeByGUIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetNodeByGUIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the Node result for GetNodeByGUIDCompleted and carries through error,
            ' cancellation and user state.
            RaiseEvent GetNodeByGUIDCompleted(Me, New GetNodeByGUIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Looks up a GUID string for one version of a node. The node ID and version number are both
    ''' sent as integers.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetVersionGUID", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetVersionGUID(ByVal nodeID As Integer, ByVal versionNumber As Integer) As String
        ' For example, GetVersionGUID(1234, 2) sends nodeID 1234 and versionNumber 2, in that
        ' order, matching the method's parameter order.
        Dim results() As Object = Me.Invoke("GetVersionGUID", New Object() {nodeID, versionNumber})
        Return CType(results(0),String)
    End Function

    Public Function BeginGetVersionGUID(ByVal nodeID As Integer, ByVal versionNumber As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Asynchronous start with the same two-integer argument array as the blocking call.
        Return Me.BeginInvoke("GetVersionGUID", New Object() {nodeID, versionNumber}, callback, asyncState)
    End Function

    Public Function EndGetVersionGUID(ByVal asyncResult As System.IAsyncResult) As String
        ' Returns the string from slot 0, or Nothing when the reply holds no value.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function

    Public Overloads Sub GetVersionGUIDAsync(ByVal nodeID As Integer, ByVal versionNumber As Integer)
        ' Forwards with a Nothing userState.
        Me.GetVersionGUIDAsync(nodeID, versionNumber, Nothing)
    End Sub

    Public Overloads Sub GetVersionGUIDAsync(ByVal nodeID As Integer, ByVal versionNumber As Integer, ByVal userState As Object)
        ' Builds the delegate to OnGetVersionGUIDOperationCompleted only once per instance.
        If (Me.GetVersionGUIDOperationCompleted Is Nothing) Then
            Me.GetVersionGUIDOperationCompleted = AddressOf Me.OnGetVersionGUIDOperationCompleted
        End If
        ' The argument order here must stay aligned with GetVersionGUID's parameters, since Invoke
        ' maps values by position.
        Me.InvokeAsync("GetVersionGUID", New Object() {nodeID, versionNumber}, Me.GetVersionGUIDOperationCompleted, userState)
    End Sub

    Private Sub OnGetVersionGUIDOperationCompleted(ByVal arg As Object)
        ' Skips work when no handler is subscribed to GetVersionGUIDCompleted.
        If (Not (Me.GetVersionGUIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises the typed event whose arguments wrap the Results array holding the GUID
            ' string.
            RaiseEvent GetVersionGUIDCompleted(Me, New GetVersionGUIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Resolves a version GUID string to the Version object the service returns.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetVersionByGUID", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetVersionByGUID(ByVal guid As String) As Version
        ' The single guid argument becomes one child element of the wrapped GetVersionByGUID
        ' request.
        Dim results() As Object = Me.Invoke("GetVersionByGUID", New Object() {guid})
        Return CType(results(0),Version)
    End Function

    Public Function BeginGetVersionByGUID(ByVal guid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begins the version lookup. The callback runs when the reply is available.
        Return Me.BeginInvoke("GetVersionByGUID", New Object() {guid}, callback, asyncState)
    End Function

    Public Function EndGetVersionByGUID(ByVal asyncResult As System.IAsyncResult) As Version
        ' Completes the lookup begun above and casts slot 0 to Version.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Version)
    End Function

    Public Overloads Sub GetVersionByGUIDAsync(ByVal guid As String)
        Me.GetVersionByGUIDAsync(guid, Nothing)
    End Sub

    Public Overloads Sub GetVersionByGUIDAsync(ByVal guid As String, ByVal userState As Object)
        ' Lazily sets the cached completion delegate for this operation.
        If (Me.GetVersionByGUIDOperationCompleted Is Nothing) Then
            Me.GetVersionByGUIDOperationCompleted = AddressOf Me.OnGetVersionByGUIDOperationCompleted
        End If
        ' Queues the request. The result and any error arrive only through
        ' GetVersionByGUIDCompleted.
        Me.InvokeAsync("GetVersionByGUID", New Object() {guid}, Me.GetVersionByGUIDOperationCompleted, userState)
    End Sub

    Private Sub OnGetVersionByGUIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetVersionByGUIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Typed arguments carry the Version result, error, cancellation flag and user state to
            ' handlers.
            RaiseEvent GetVersionByGUIDCompleted(Me, New GetVersionByGUIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' A Sub with no return value: the reply carries no result, and failure shows up only as an
    ''' exception from Invoke.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/RenameNode", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub RenameNode(ByVal ID As Integer, ByVal newName As String)
        ' The Invoke return array is ignored because this operation returns nothing. ID and
        ' newName are sent in that order.
        Me.Invoke("RenameNode", New Object() {ID, newName})
    End Sub

    Public Function BeginRenameNode(ByVal ID As Integer, ByVal newName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the rename without blocking.
        Return Me.BeginInvoke("RenameNode", New Object() {ID, newName}, callback, asyncState)
    End Function

    Public Sub EndRenameNode(ByVal asyncResult As System.IAsyncResult)
        ' Must still be called to learn whether the rename failed, because EndInvoke is where any
        ' error is thrown.
        Me.EndInvoke(asyncResult)
    End Sub

    Public Overloads Sub RenameNodeAsync(ByVal ID As Integer, ByVal newName As String)
        Me.RenameNodeAsync(ID, newName, Nothing)
    End Sub

    Public Overloads Sub RenameNodeAsync(ByVal ID As Integer, ByVal newName As String, ByVal userState As Object)
        ' Caches the delegate to OnRenameNodeOperationCompleted on first use.
        If (Me.RenameNodeOperationCompleted Is Nothing) Then
            Me.RenameNodeOperationCompleted = AddressOf Me.OnRenameNodeOperationCompleted
        End If
        ' The userState does not affect the request and comes back in the completion arguments.
        Me.InvokeAsync("RenameNode", New Object() {ID, newName}, Me.RenameNodeOperationCompleted, userState)
    End Sub

    Private Sub OnRenameNodeOperationCompleted(ByVal arg As Object)
        If (Not (Me.RenameNodeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Uses plain AsyncCompletedEventArgs because there is no result to expose, only error,
            ' cancellation and user state.
            RaiseEvent RenameNodeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends a new integer position for a node. The client does no range check, so any limits on
    ''' position come from the service.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/RepositionNode", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub RepositionNode(ByVal ID As Integer, ByVal position As Integer)
        ' For example, RepositionNode(55, 0) sends ID 55 and position 0, with no return value to
        ' read.
        Me.Invoke("RepositionNode", New Object() {ID, position})
    End Sub

    Public Function BeginRepositionNode(ByVal ID As Integer, ByVal position As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("RepositionNode", New Object() {ID, position}, callback, asyncState)
    End Function

    Public Sub EndRepositionNode(ByVal asyncResult As System.IAsyncResult)
        ' Rethrows any error from the reposition call begun with BeginRepositionNode.
        Me.EndInvoke(asyncResult)
    End Sub

    Public Overloads Sub RepositionNodeAsync(ByVal ID As Integer, ByVal position As Integer)
        Me.RepositionNodeAsync(ID, position, Nothing)
    End Sub

    Public Overloads Sub RepositionNodeAsync(ByVal ID As Integer, ByVal position As Integer, ByVal userState As Object)
        ' Same one-time delegate initialisation as the other ...Async methods.
        If (Me.RepositionNodeOperationCompleted Is Nothing) Then
            Me.RepositionNodeOperationCompleted = AddressOf Me.OnRepositionNodeOperationCompleted
        End If
        ' The request is sent without waiting. Completion is reported only through
        ' RepositionNodeCompleted.
        Me.InvokeAsync("RepositionNode", New Object() {ID, position}, Me.RepositionNodeOperationCompleted, userState)
    End Sub

    Private Sub OnRepositionNodeOperationCompleted(ByVal arg As Object)
        If (Not (Me.RepositionNodeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A handler can only check Error and Cancelled, since the operation returns nothing.
            RaiseEvent RepositionNodeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends a whole array of NodePosition entries for one ID. Because XmlElementAttribute sits on
    ''' an array, each entry becomes its own sibling "positions" element with no wrapping array
    ''' element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/RearrangeNodes", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub RearrangeNodes(ByVal ID As Integer, <System.Xml.Serialization.XmlElementAttribute("positions", IsNullable:=true)> ByVal positions() As NodePosition)
        ' For example, ID 8 with two NodePosition entries produces one ID element followed by two
        ' "positions" elements in array order.
        Me.Invoke("RearrangeNodes", New Object() {ID, positions})
    End Sub

    Public Function BeginRearrangeNodes(ByVal ID As Integer, ByVal positions() As NodePosition, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begins the rearrangement with the same argument array as the blocking call.
        Return Me.BeginInvoke("RearrangeNodes", New Object() {ID, positions}, callback, asyncState)
    End Function

    Public Sub EndRearrangeNodes(ByVal asyncResult As System.IAsyncResult)
        ' Completes the call and surfaces any failure. There is no result to return.
        Me.EndInvoke(asyncResult)
    End Sub

    Public Overloads Sub RearrangeNodesAsync(ByVal ID As Integer, ByVal positions() As NodePosition)
        Me.RearrangeNodesAsync(ID, positions, Nothing)
    End Sub

    Public Overloads Sub RearrangeNodesAsync(ByVal ID As Integer, ByVal positions() As NodePosition, ByVal userState As Object)
        ' Creates and caches the completion delegate on first use.
        If (Me.RearrangeNodesOperationCompleted Is Nothing) Then
            Me.RearrangeNodesOperationCompleted = AddressOf Me.OnRearrangeNodesOperationCompleted
        End If
        ' The positions array is serialized when the request is sent, so changing it after this
        ' call has no defined effect on what the service receives.
        Me.InvokeAsync("RearrangeNodes", New Object() {ID, positions}, Me.RearrangeNodesOperationCompleted, userState)
    End Sub

    Private Sub OnRearrangeNodesOperationCompleted(ByVal arg As Object)
        If (Not (Me.RearrangeNodesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Reports completion with only error, cancellation and user state.
            RaiseEvent RearrangeNodesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' userID is a nullable integer marked IsNullable. With no value, an element flagged as nil is
    ''' sent instead of a number.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/ReserveNode", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub ReserveNode(ByVal ID As Integer, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal userID As System.Nullable(Of Integer))
        ' For example, ReserveNode(7, Nothing) sends ID 7 and a nil userID, while ReserveNode(7,
        ' 15) sends 15. Boxing an empty Nullable into the array gives a null reference.
        Me.Invoke("ReserveNode", New Object() {ID, userID})
    End Sub

    Public Function BeginReserveNode(ByVal ID As Integer, ByVal userID As System.Nullable(Of Integer), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Asynchronous start that takes the same nullable userID as the blocking call.
        Return Me.BeginInvoke("ReserveNode", New Object() {ID, userID}, callback, asyncState)
    End Function

    Public Sub EndReserveNode(ByVal asyncResult As System.IAsyncResult)
        ' Throws here if the reserve request failed.
        Me.EndInvoke(asyncResult)
    End Sub

    Public Overloads Sub ReserveNodeAsync(ByVal ID As Integer, ByVal userID As System.Nullable(Of Integer))
        ' Forwards with a Nothing userState. The userID argument may itself be Nothing.
        Me.ReserveNodeAsync(ID, userID, Nothing)
    End Sub

    Public Overloads Sub ReserveNodeAsync(ByVal ID As Integer, ByVal userID As System.Nullable(Of Integer), ByVal userState As Object)
        ' Sets up the cached completion delegate once per instance.
        If (Me.ReserveNodeOperationCompleted Is Nothing) Then
            Me.ReserveNodeOperationCompleted = AddressOf Me.OnReserveNodeOperationCompleted
        End If
        ' Packs ID and the boxed userID in parameter order, as the blocking call does.
        Me.InvokeAsync("ReserveNode", New Object() {ID, userID}, Me.ReserveNodeOperationCompleted, userState)
    End Sub

    Private Sub OnReserveNodeOperationCompleted(ByVal arg As Object)
        If (Not (Me.ReserveNodeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises ReserveNodeCompleted with no result payload.
            RaiseEvent ReserveNodeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Takes only the node ID and has no return value. Its effect depends entirely on the service.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/UnreserveNode", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub UnreserveNode(ByVal ID As Integer)
        ' Sends a single ID element inside the wrapped UnreserveNode request.
        Me.Invoke("UnreserveNode", New Object() {ID})
    End Sub

    Public Function BeginUnreserveNode(ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UnreserveNode", New Object() {ID}, callback, asyncState)
    End Function

    Public Sub EndUnreserveNode(ByVal asyncResult As System.IAsyncResult)
        ' Completes the call begun above and rethrows any error from it.
        Me.EndInvoke(asyncResult)
    End Sub

    Public Overloads Sub UnreserveNodeAsync(ByVal ID As Integer)
        Me.UnreserveNodeAsync(ID, Nothing)
    End Sub

    Public Overloads Sub UnreserveNodeAsync(ByVal ID As Integer, ByVal userState As Object)
        ' Creates the delegate to OnUnreserveNodeOperationCompleted the first time it is needed.
        If (Me.UnreserveNodeOperationCompleted Is Nothing) Then
            Me.UnreserveNodeOperationCompleted = AddressOf Me.OnUnreserveNodeOperationCompleted
        End If
        ' Starts the call. Outcome and errors arrive through UnreserveNodeCompleted.
        Me.InvokeAsync("UnreserveNode", New Object() {ID}, Me.UnreserveNodeOperationCompleted, userState)
    End Sub

    Private Sub OnUnreserveNodeOperationCompleted(ByVal arg As Object)
        If (Not (Me.UnreserveNodeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Passes along error, cancellation and user state, with no result.
            RaiseEvent UnreserveNodeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Fetches one version of a node by ID and version number and returns the Version object the
    ''' service sends back.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetVersion", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetVersion(ByVal ID As Integer, ByVal versionNum As Integer) As Version
        ' For example, GetVersion(90, 3) sends ID 90 and versionNum 3. Slot 0 of the reply is cast
        ' to Version.
        Dim results() As Object = Me.Invoke("GetVersion", New Object() {ID, versionNum})
        Return CType(results(0),Version)
    End Function

    Public Function BeginGetVersion(ByVal ID As Integer, ByVal versionNum As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Non-blocking start of the version fetch.
        Return Me.BeginInvoke("GetVersion", New Object() {ID, versionNum}, callback, asyncState)
    End Function

    Public Function EndGetVersion(ByVal asyncResult As System.IAsyncResult) As Version
        ' Waits for and unpacks the Version begun above, rethrowing any error.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Version)
    End Function

    Public Overloads Sub GetVersionAsync(ByVal ID As Integer, ByVal versionNum As Integer)
        Me.GetVersionAsync(ID, versionNum, Nothing)
    End Sub

    Public Overloads Sub GetVersionAsync(ByVal ID As Integer, ByVal versionNum As Integer, ByVal userState As Object)
        ' Lazy, one-time creation of the completion delegate for GetVersion.
        If (Me.GetVersionOperationCompleted Is Nothing) Then
            Me.GetVersionOperationCompleted = AddressOf Me.OnGetVersionOperationCompleted
        End If
        ' The argument order matches GetVersion's parameters so that Invoke maps them correctly.
        Me.InvokeAsync("GetVersion", New Object() {ID, versionNum}, Me.GetVersionOperationCompleted, userState)
    End Sub

    Private Sub OnGetVersionOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the Version result in GetVersionCompletedEventArgs for handlers.
            RaiseEvent GetVersionCompleted(Me, New GetVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Returns the contents of a given version as an Attachment object built from the reply. The
    ''' arguments match GetVersion.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetVersionContents", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetVersionContents(ByVal ID As Integer, ByVal versionNum As Integer) As Attachment
        ' The whole Attachment is deserialized from the reply before this method returns, so large
        ' contents are held in memory at once.
        Dim results() As Object = Me.Invoke("GetVersionContents", New Object() {ID, versionNum})
        Return CType(results(0),Attachment)
    End Function

    Public Function BeginGetVersionContents(ByVal ID As Integer, ByVal versionNum As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the contents download without blocking the caller.
        Return Me.BeginInvoke("GetVersionContents", New Object() {ID, versionNum}, callback, asyncState)
    End Function

    Public Function EndGetVersionContents(ByVal asyncResult As System.IAsyncResult) As Attachment
        ' Finishes the download and casts slot 0 to Attachment, or Nothing if the reply holds
        ' none.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Attachment)
    End Function

    Public Overloads Sub GetVersionContentsAsync(ByVal ID As Integer, ByVal versionNum As Integer)
        Me.GetVersionContentsAsync(ID, versionNum, Nothing)
    End Sub

    Public Overloads Sub GetVersionContentsAsync(ByVal ID As Integer, ByVal versionNum As Integer, ByVal userState As Object)
        ' Builds the shared completion delegate on first use.
        If (Me.GetVersionContentsOperationCompleted Is Nothing) Then
            Me.GetVersionContentsOperationCompleted = AddressOf Me.OnGetVersionContentsOperationCompleted
        End If
        ' Sends ID and versionNum in parameter order. The Attachment arrives only through the
        ' Completed event.
        Me.InvokeAsync("GetVersionContents", New Object() {ID, versionNum}, Me.GetVersionContentsOperationCompleted, userState)
    End Sub

    Private Sub OnGetVersionContentsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetVersionContentsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Hands the Attachment result, error, cancellation flag and user state to
            ' GetVersionContentsCompleted handlers.
            RaiseEvent GetVersionContentsCompleted(Me, New GetVersionContentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

End Class

' Client-side proxy for a SOAP document-management service, covering node permissions, a two-step
' rights update, container listings, shortcut creation and multilingual metadata. Each operation
' comes in three calling styles: a blocking call through Invoke, a Begin/End pair through
' BeginInvoke and EndInvoke, and an event-based form through InvokeAsync that later raises a
' matching Completed event. Every operation is marked to send the OTAuthenticationValue SOAP
' header and to take back whatever header the response carries, so all calls on one instance share
' that authentication value. The event-based form for each operation lazily creates a callback
' delegate, stores it in its own field and reuses it on later calls. UpdateNodeRightsContext
' returns the ChunkedOperationContext type that UpdateNodeRights accepts, which ties those two
' operations together.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DocumentManagement
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    Public Event GetRenditionContentsContextCompleted As GetRenditionContentsContextCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateNodeCompleted As UpdateNodeCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateCategoryCompleted As UpdateCategoryCompletedEventHandler
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetNodeRights", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetNodeRights(ByVal ID As Integer) As NodeRights
        ' Invoke looks up the SOAP attributes by this method-name string, so the string must match
        ' the proxy method's name. It blocks until the reply arrives, and a SOAP fault or
        ' transport failure surfaces here as an exception. Because the header direction is InOut,
        ' the OTAuthenticationValue header is written into the request and then replaced from the
        ' response.
        Dim results() As Object = Me.Invoke("GetNodeRights", New Object() {ID})
        ' Invoke returns the deserialized out-values of the wrapped response element, and the
        ' operation's return value is always the first of them. With Option Strict Off, CType
        ' performs the conversion to NodeRights at run time.
        Return CType(results(0),NodeRights)
    End Function
    
    '''<remarks/>
    Public Function BeginGetNodeRights(ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Returns at once with the same request as GetNodeRights; the callback fires when the
        ' reply arrives, and the result is only obtained by passing the returned IAsyncResult to
        ' EndGetNodeRights.
        Return Me.BeginInvoke("GetNodeRights", New Object() {ID}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetNodeRights(ByVal asyncResult As System.IAsyncResult) As NodeRights
        ' EndInvoke waits if the call is still running and rethrows any fault from it, so errors
        ' from the Begin call appear here rather than in BeginGetNodeRights.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),NodeRights)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetNodeRightsAsync(ByVal ID As Integer)
        ' Passing Nothing as userState means this call cannot be told apart from others in the
        ' Completed event or singled out by CancelAsync.
        Me.GetNodeRightsAsync(ID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetNodeRightsAsync(ByVal ID As Integer, ByVal userState As Object)
        ' The completion delegate is created on first use and kept, so every later
        ' GetNodeRightsAsync call reuses the same instance.
        If (Me.GetNodeRightsOperationCompleted Is Nothing) Then
            Me.GetNodeRightsOperationCompleted = AddressOf Me.OnGetNodeRightsOperationCompleted
        End If
        ' InvokeAsync captures the caller's synchronization context and later calls the stored
        ' delegate on it, so a UI caller receives the completion on its own thread.
        Me.InvokeAsync("GetNodeRights", New Object() {ID}, Me.GetNodeRightsOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetNodeRightsOperationCompleted(ByVal arg As Object)
        ' GetNodeRightsCompletedEvent is the backing delegate of the GetNodeRightsCompleted event
        ' and is Nothing while no handler is attached, in which case the outcome, including any
        ' error, is dropped.
        If (Not (Me.GetNodeRightsCompletedEvent) Is Nothing) Then
            ' InvokeAsync always hands its callback an InvokeCompletedEventArgs, so this cast
            ' matches what the framework passes.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args keep the raw Results array together with Error, Cancelled and the
            ' caller's userState, so a handler can check for failure before reading the NodeRights
            ' result.
            RaiseEvent GetNodeRightsCompleted(Me, New GetNodeRightsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/SetNodeRights", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SetNodeRights(ByVal ID As Integer, ByVal rights As NodeRights)
        ' SetNodeRights sends the node ID and a whole NodeRights value and ignores the returned
        ' array, because the service method has no return value; success is shown only by the
        ' absence of an exception.
        Me.Invoke("SetNodeRights", New Object() {ID, rights})
    End Sub
    
    '''<remarks/>
    Public Function BeginSetNodeRights(ByVal ID As Integer, ByVal rights As NodeRights, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Argument order in the object array must match the parameter order in the method
        ' signature, because the serializer pairs them by position.
        Return Me.BeginInvoke("SetNodeRights", New Object() {ID, rights}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndSetNodeRights(ByVal asyncResult As System.IAsyncResult)
        ' Nothing comes back to read, but EndInvoke is still needed to finish the call and to
        ' surface a fault raised during it.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SetNodeRightsAsync(ByVal ID As Integer, ByVal rights As NodeRights)
        Me.SetNodeRightsAsync(ID, rights, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SetNodeRightsAsync(ByVal ID As Integer, ByVal rights As NodeRights, ByVal userState As Object)
        If (Me.SetNodeRightsOperationCompleted Is Nothing) Then
            Me.SetNodeRightsOperationCompleted = AddressOf Me.OnSetNodeRightsOperationCompleted
        End If
        ' Built the same way as GetNodeRightsAsync, with the same lazy delegate and the same
        ' optional userState.
        Me.InvokeAsync("SetNodeRights", New Object() {ID, rights}, Me.SetNodeRightsOperationCompleted, userState)
    End Sub
    
    Private Sub OnSetNodeRightsOperationCompleted(ByVal arg As Object)
        If (Not (Me.SetNodeRightsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Since SetNodeRights returns nothing, plain AsyncCompletedEventArgs carrying only the
            ' error, the cancellation flag and the userState is enough.
            RaiseEvent SetNodeRightsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/AddNodeRight", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub AddNodeRight(ByVal ID As Integer, ByVal nodeRight As NodeRight)
        ' Unlike SetNodeRights, which sends a whole NodeRights value, this sends a single
        ' NodeRight for the node given by ID.
        Me.Invoke("AddNodeRight", New Object() {ID, nodeRight})
    End Sub
    
    '''<remarks/>
    Public Function BeginAddNodeRight(ByVal ID As Integer, ByVal nodeRight As NodeRight, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same request as AddNodeRight; pair it with EndAddNodeRight to learn whether the call
        ' failed.
        Return Me.BeginInvoke("AddNodeRight", New Object() {ID, nodeRight}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndAddNodeRight(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub AddNodeRightAsync(ByVal ID As Integer, ByVal nodeRight As NodeRight)
        Me.AddNodeRightAsync(ID, nodeRight, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub AddNodeRightAsync(ByVal ID As Integer, ByVal nodeRight As NodeRight, ByVal userState As Object)
        If (Me.AddNodeRightOperationCompleted Is Nothing) Then
            Me.AddNodeRightOperationCompleted = AddressOf Me.OnAddNodeRightOperationCompleted
        End If
        ' Follows the same lazy-delegate pattern as the other Async methods; the
        ' OTAuthenticationValue header is sent with this request as well.
        Me.InvokeAsync("AddNodeRight", New Object() {ID, nodeRight}, Me.AddNodeRightOperationCompleted, userState)
    End Sub
    
    Private Sub OnAddNodeRightOperationCompleted(ByVal arg As Object)
        If (Not (Me.AddNodeRightCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' No result payload exists for AddNodeRight, so handlers learn of success only through
            ' a Nothing Error and a False Cancelled.
            RaiseEvent AddNodeRightCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/RemoveNodeRight", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub RemoveNodeRight(ByVal ID As Integer, ByVal nodeRight As NodeRight)
        ' Sends the node ID and one NodeRight in the same shape as AddNodeRight, differing only in
        ' the SOAP action and operation name.
        Me.Invoke("RemoveNodeRight", New Object() {ID, nodeRight})
    End Sub
    
    '''<remarks/>
    Public Function BeginRemoveNodeRight(ByVal ID As Integer, ByVal nodeRight As NodeRight, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("RemoveNodeRight", New Object() {ID, nodeRight}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndRemoveNodeRight(ByVal asyncResult As System.IAsyncResult)
        ' Finishes the call started by BeginRemoveNodeRight and rethrows any fault it met.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub RemoveNodeRightAsync(ByVal ID As Integer, ByVal nodeRight As NodeRight)
        Me.RemoveNodeRightAsync(ID, nodeRight, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub RemoveNodeRightAsync(ByVal ID As Integer, ByVal nodeRight As NodeRight, ByVal userState As Object)
        If (Me.RemoveNodeRightOperationCompleted Is Nothing) Then
            Me.RemoveNodeRightOperationCompleted = AddressOf Me.OnRemoveNodeRightOperationCompleted
        End If
        ' The userState given here comes back unchanged in RemoveNodeRightCompleted, which lets a
        ' caller with several removals in flight tell them apart.
        Me.InvokeAsync("RemoveNodeRight", New Object() {ID, nodeRight}, Me.RemoveNodeRightOperationCompleted, userState)
    End Sub
    
    Private Sub OnRemoveNodeRightOperationCompleted(ByVal arg As Object)
        If (Not (Me.RemoveNodeRightCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RemoveNodeRightCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/UpdateNodeRight", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub UpdateNodeRight(ByVal ID As Integer, ByVal nodeRight As NodeRight)
        ' Sends the node ID and one NodeRight, shaped like AddNodeRight and RemoveNodeRight.
        Me.Invoke("UpdateNodeRight", New Object() {ID, nodeRight})
    End Sub
    
    '''<remarks/>
    Public Function BeginUpdateNodeRight(ByVal ID As Integer, ByVal nodeRight As NodeRight, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UpdateNodeRight", New Object() {ID, nodeRight}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndUpdateNodeRight(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UpdateNodeRightAsync(ByVal ID As Integer, ByVal nodeRight As NodeRight)
        Me.UpdateNodeRightAsync(ID, nodeRight, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UpdateNodeRightAsync(ByVal ID As Integer, ByVal nodeRight As NodeRight, ByVal userState As Object)
        If (Me.UpdateNodeRightOperationCompleted Is Nothing) Then
            Me.UpdateNodeRightOperationCompleted = AddressOf Me.OnUpdateNodeRightOperationCompleted
        End If
        ' Same pattern as the other Async methods, with the lazily created
        ' UpdateNodeRightOperationCompleted delegate.
        Me.InvokeAsync("UpdateNodeRight", New Object() {ID, nodeRight}, Me.UpdateNodeRightOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateNodeRightOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateNodeRightCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raised on the caller's captured synchronization context; as with the other void
            ' operations, there are no Results to pass on.
            RaiseEvent UpdateNodeRightCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/UpdateNodeRightsContext", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UpdateNodeRightsContext(ByVal nodeID As Integer, ByVal operation As RightOperation, <System.Xml.Serialization.XmlElementAttribute("rights", IsNullable:=true)> ByVal rights() As NodeRight, ByVal propagation As RightPropagation) As ChunkedOperationContext
        ' Every item of the rights array is written as its own sibling element named rights, with
        ' no wrapper element, and IsNullable makes any Nothing item appear as a nil element
        ' instead of being skipped. The ChunkedOperationContext returned here is the type
        ' UpdateNodeRights takes as its only argument.
        Dim results() As Object = Me.Invoke("UpdateNodeRightsContext", New Object() {nodeID, operation, rights, propagation})
        ' The context is taken from the first result slot, as with the other returning operations.
        Return CType(results(0),ChunkedOperationContext)
    End Function
    
    '''<remarks/>
    Public Function BeginUpdateNodeRightsContext(ByVal nodeID As Integer, ByVal operation As RightOperation, ByVal rights() As NodeRight, ByVal propagation As RightPropagation, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The asynchronous request carries the same four values in the same order as
        ' UpdateNodeRightsContext.
        Return Me.BeginInvoke("UpdateNodeRightsContext", New Object() {nodeID, operation, rights, propagation}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndUpdateNodeRightsContext(ByVal asyncResult As System.IAsyncResult) As ChunkedOperationContext
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Returns the same ChunkedOperationContext that the synchronous call would have returned,
        ' ready to be passed to UpdateNodeRights or its Begin and Async forms.
        Return CType(results(0),ChunkedOperationContext)
    End Function
    
    '''<remarks/>
    Public Overloads Sub UpdateNodeRightsContextAsync(ByVal nodeID As Integer, ByVal operation As RightOperation, ByVal rights() As NodeRight, ByVal propagation As RightPropagation)
        Me.UpdateNodeRightsContextAsync(nodeID, operation, rights, propagation, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UpdateNodeRightsContextAsync(ByVal nodeID As Integer, ByVal operation As RightOperation, ByVal rights() As NodeRight, ByVal propagation As RightPropagation, ByVal userState As Object)
        If (Me.UpdateNodeRightsContextOperationCompleted Is Nothing) Then
            Me.UpdateNodeRightsContextOperationCompleted = AddressOf Me.OnUpdateNodeRightsContextOperationCompleted
        End If
        ' The rights array is serialized at send time, so the request carries the array's contents
        ' as they are when the request is written.
        Me.InvokeAsync("UpdateNodeRightsContext", New Object() {nodeID, operation, rights, propagation}, Me.UpdateNodeRightsContextOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateNodeRightsContextOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateNodeRightsContextCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' UpdateNodeRightsContextCompletedEventArgs carries the Results array, which holds the
            ' ChunkedOperationContext when the call succeeds.
            RaiseEvent UpdateNodeRightsContextCompleted(Me, New UpdateNodeRightsContextCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/UpdateNodeRights", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UpdateNodeRights(ByVal context As ChunkedOperationContext) As NodeRightUpdateInfo
        ' The only input is a ChunkedOperationContext of the kind UpdateNodeRightsContext returns;
        ' the service reply is read back as a NodeRightUpdateInfo.
        Dim results() As Object = Me.Invoke("UpdateNodeRights", New Object() {context})
        Return CType(results(0),NodeRightUpdateInfo)
    End Function
    
    '''<remarks/>
    Public Function BeginUpdateNodeRights(ByVal context As ChunkedOperationContext, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The context object is only serialized into the request, so the instance passed in is
        ' still the caller's after the call.
        Return Me.BeginInvoke("UpdateNodeRights", New Object() {context}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndUpdateNodeRights(ByVal asyncResult As System.IAsyncResult) As NodeRightUpdateInfo
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Reads the NodeRightUpdateInfo from the first result slot after EndInvoke has rethrown
        ' any fault.
        Return CType(results(0),NodeRightUpdateInfo)
    End Function
    
    '''<remarks/>
    Public Overloads Sub UpdateNodeRightsAsync(ByVal context As ChunkedOperationContext)
        Me.UpdateNodeRightsAsync(context, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UpdateNodeRightsAsync(ByVal context As ChunkedOperationContext, ByVal userState As Object)
        If (Me.UpdateNodeRightsOperationCompleted Is Nothing) Then
            Me.UpdateNodeRightsOperationCompleted = AddressOf Me.OnUpdateNodeRightsOperationCompleted
        End If
        ' Uses its own delegate field, separate from the one used by UpdateNodeRightsContextAsync,
        ' so both kinds of call can be started on the same proxy.
        Me.InvokeAsync("UpdateNodeRights", New Object() {context}, Me.UpdateNodeRightsOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateNodeRightsOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateNodeRightsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args give handlers the NodeRightUpdateInfo through the Results array,
            ' together with any Error.
            RaiseEvent UpdateNodeRightsCompleted(Me, New UpdateNodeRightsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetNodesInContainer", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetNodesInContainer(ByVal containerID As Integer, ByVal options As GetNodesInContainerOptions) As <System.Xml.Serialization.XmlElementAttribute("GetNodesInContainerResult", IsNullable:=true)> Node()
        ' The response holds one GetNodesInContainerResult element per node; IsNullable lets the
        ' reply mark an entry as nil, which comes back as a Nothing item in the array.
        Dim results() As Object = Me.Invoke("GetNodesInContainer", New Object() {containerID, options})
        ' The serializer builds the Node() array from those elements, and CType converts the
        ' object slot to that array type.
        Return CType(results(0),Node())
    End Function
    
    '''<remarks/>
    Public Function BeginGetNodesInContainer(ByVal containerID As Integer, ByVal options As GetNodesInContainerOptions, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The containerID and options travel in the same order as in the synchronous
        ' GetNodesInContainer.
        Return Me.BeginInvoke("GetNodesInContainer", New Object() {containerID, options}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetNodesInContainer(ByVal asyncResult As System.IAsyncResult) As Node()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Gives the same Node() array, possibly with Nothing items, as the synchronous call.
        Return CType(results(0),Node())
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetNodesInContainerAsync(ByVal containerID As Integer, ByVal options As GetNodesInContainerOptions)
        Me.GetNodesInContainerAsync(containerID, options, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetNodesInContainerAsync(ByVal containerID As Integer, ByVal options As GetNodesInContainerOptions, ByVal userState As Object)
        If (Me.GetNodesInContainerOperationCompleted Is Nothing) Then
            Me.GetNodesInContainerOperationCompleted = AddressOf Me.OnGetNodesInContainerOperationCompleted
        End If
        ' Completion is reported through GetNodesInContainerCompleted, whose typed args carry the
        ' node array in Results.
        Me.InvokeAsync("GetNodesInContainer", New Object() {containerID, options}, Me.GetNodesInContainerOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetNodesInContainerOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetNodesInContainerCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetNodesInContainerCompleted(Me, New GetNodesInContainerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/CreateShortcut", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CreateShortcut(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal sourceID As Integer, ByVal metadata As Metadata) As Node
        ' The five values are sent by position as parentID, name, comment, sourceID and metadata,
        ' matching the signature; the reply's first slot is the Node that the service returns for
        ' the new shortcut.
        Dim results() As Object = Me.Invoke("CreateShortcut", New Object() {parentID, name, comment, sourceID, metadata})
        Return CType(results(0),Node)
    End Function
    
    '''<remarks/>
    Public Function BeginCreateShortcut(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal sourceID As Integer, ByVal metadata As Metadata, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same five-value request as CreateShortcut, finished with EndCreateShortcut.
        Return Me.BeginInvoke("CreateShortcut", New Object() {parentID, name, comment, sourceID, metadata}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndCreateShortcut(ByVal asyncResult As System.IAsyncResult) As Node
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' EndInvoke rethrows any fault before the first result slot is converted to Node.
        Return CType(results(0),Node)
    End Function
    
    '''<remarks/>
    Public Overloads Sub CreateShortcutAsync(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal sourceID As Integer, ByVal metadata As Metadata)
        Me.CreateShortcutAsync(parentID, name, comment, sourceID, metadata, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub CreateShortcutAsync(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal sourceID As Integer, ByVal metadata As Metadata, ByVal userState As Object)
        If (Me.CreateShortcutOperationCompleted Is Nothing) Then
            Me.CreateShortcutOperationCompleted = AddressOf Me.OnCreateShortcutOperationCompleted
        End If
        ' Reuses the lazily created CreateShortcutOperationCompleted delegate; a fault appears as
        ' Error in the completion event rather than as an exception.
        Me.InvokeAsync("CreateShortcut", New Object() {parentID, name, comment, sourceID, metadata}, Me.CreateShortcutOperationCompleted, userState)
    End Sub
    
    Private Sub OnCreateShortcutOperationCompleted(ByVal arg As Object)
        If (Not (Me.CreateShortcutCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' CreateShortcutCompletedEventArgs keeps the Results array, so the Node is available
            ' to handlers that attach to CreateShortcutCompleted.
            RaiseEvent CreateShortcutCompleted(Me, New CreateShortcutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/UpdateMultilingualMetadata", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub UpdateMultilingualMetadata(ByVal nodeID As Integer, <System.Xml.Serialization.XmlElementAttribute("metadata", IsNullable:=true)> ByVal metadata() As MultilingualMetadata)
        ' Each MultilingualMetadata item goes out as a sibling element named metadata, with
        ' Nothing items written as nil, and the empty result array is discarded.
        Me.Invoke("UpdateMultilingualMetadata", New Object() {nodeID, metadata})
    End Sub
    
    '''<remarks/>
    Public Function BeginUpdateMultilingualMetadata(ByVal nodeID As Integer, ByVal metadata() As MultilingualMetadata, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Sends the same node ID and metadata array as UpdateMultilingualMetadata without blocking
        ' the caller.
        Return Me.BeginInvoke("UpdateMultilingualMetadata", New Object() {nodeID, metadata}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndUpdateMultilingualMetadata(ByVal asyncResult As System.IAsyncResult)
        ' Needed to finish the call and to rethrow any fault, even though there is no value to
        ' return.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UpdateMultilingualMetadataAsync(ByVal nodeID As Integer, ByVal metadata() As MultilingualMetadata)
        Me.UpdateMultilingualMetadataAsync(nodeID, metadata, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UpdateMultilingualMetadataAsync(ByVal nodeID As Integer, ByVal metadata() As MultilingualMetadata, ByVal userState As Object)
        If (Me.UpdateMultilingualMetadataOperationCompleted Is Nothing) Then
            Me.UpdateMultilingualMetadataOperationCompleted = AddressOf Me.OnUpdateMultilingualMetadataOperationCompleted
        End If
        ' Same lazy-delegate pattern as the other Async methods, with this operation's own
        ' completion field.
        Me.InvokeAsync("UpdateMultilingualMetadata", New Object() {nodeID, metadata}, Me.UpdateMultilingualMetadataOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateMultilingualMetadataOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateMultilingualMetadataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' As a void operation, this reports only Error, Cancelled and userState through plain
            ' AsyncCompletedEventArgs.
            RaiseEvent UpdateMultilingualMetadataCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetAllMultilingualMetadata", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetAllMultilingualMetadata(ByVal nodeID As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetAllMultilingualMetadataResult", IsNullable:=true)> MultilingualMetadata()
        ' The reply holds one GetAllMultilingualMetadataResult element per entry, and IsNullable
        ' lets nil entries come back as Nothing items in the array.
        Dim results() As Object = Me.Invoke("GetAllMultilingualMetadata", New Object() {nodeID})
        ' The array is taken from the first result slot, following the same rule as
        ' GetNodesInContainer.
        Return CType(results(0),MultilingualMetadata())
    End Function
    
    '''<remarks/>
    Public Function BeginGetAllMultilingualMetadata(ByVal nodeID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the same request as GetAllMultilingualMetadata and returns an IAsyncResult at
        ' once; the callback fires when the reply has arrived.
        Return Me.BeginInvoke("GetAllMultilingualMetadata", New Object() {nodeID}, callback, asyncState)
    End Function
    
End Class

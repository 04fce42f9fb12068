' Wraps a remote document-management web service's version, listing and node operations as client
' calls, each sent as a wrapped, literal SOAP message through the SoapHttpClientProtocol base
' class. Each operation shares one path in up to four forms: a blocking call through Invoke, a
' Begin/End pair through BeginInvoke and EndInvoke, and an event-based form. The event-based form
' hands InvokeAsync a private callback, which turns the base class's InvokeCompletedEventArgs into
' a typed completion event. Every operation here carries the OTAuthenticationValue member as an
' in-and-out SOAP header, so all calls on one instance share that header state, and a call sends
' whatever the previous response left in it. Operations that return a value read it from the first
' element of the object array the base class deserializes.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DocumentManagement
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' The InOut header attribute makes the proxy write the OTAuthenticationValue member into the
    ''' request header and overwrite it from the response header. The document method attribute
    ''' names the SOAP action and wraps ID and versionNum as child elements of one request element
    ''' in the given namespace.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetVersionContentsContext", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetVersionContentsContext(ByVal ID As Integer, ByVal versionNum As Integer) As String
        ' Invoke blocks until the response arrives. The values in the array must follow the
        ' declared parameter order, because the serializer maps them by position onto the wrapped
        ' request's child elements. A SOAP fault reaches the caller as an exception, not as a
        ' return value.
        Dim results() As Object = Me.Invoke("GetVersionContentsContext", New Object() {ID, versionNum})
        ' A wrapped response yields one array slot per output, and the return value is at index 0.
        ' An absent or nil element reaches the caller as Nothing rather than as an empty string.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Returns at once with an IAsyncResult. The callback runs when the response is in, and
    ''' asyncState comes back unchanged through the IAsyncResult's AsyncState. The result can only
    ''' be read by passing that IAsyncResult to EndGetVersionContentsContext.
    ''' </summary>
    Public Function BeginGetVersionContentsContext(ByVal ID As Integer, ByVal versionNum As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetVersionContentsContext", New Object() {ID, versionNum}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Needs the IAsyncResult from the matching Begin call. EndInvoke waits if the call has not
    ''' finished and rethrows any failure raised during it, then the string is read from index 0 as
    ''' in the blocking form.
    ''' </summary>
    Public Function EndGetVersionContentsContext(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState, so the completion event carries no caller state for telling
    ''' overlapping calls apart.
    ''' </summary>
    Public Overloads Sub GetVersionContentsContextAsync(ByVal ID As Integer, ByVal versionNum As Integer)
        Me.GetVersionContentsContextAsync(ID, versionNum, Nothing)
    End Sub
    
    ''' <summary>
    ''' Returns immediately and reports only through the GetVersionContentsContextCompleted event. A
    ''' handler should be attached before calling, or the outcome, including any error, is lost.
    ''' </summary>
    Public Overloads Sub GetVersionContentsContextAsync(ByVal ID As Integer, ByVal versionNum As Integer, ByVal userState As Object)
        ' The callback delegate is created on first use and then kept in the field, so later calls
        ' reuse one delegate instead of allocating a new one each time.
        If (Me.GetVersionContentsContextOperationCompleted Is Nothing) Then
            Me.GetVersionContentsContextOperationCompleted = AddressOf Me.OnGetVersionContentsContextOperationCompleted
        End If
        ' userState travels with the request and comes back in the completion arguments. It is
        ' also the key that the base class's CancelAsync uses to find this pending call.
        Me.InvokeAsync("GetVersionContentsContext", New Object() {ID, versionNum}, Me.GetVersionContentsContextOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The base class calls this when the asynchronous call ends, passing an
    ''' InvokeCompletedEventArgs typed as Object.
    ''' </summary>
    Private Sub OnGetVersionContentsContextOperationCompleted(ByVal arg As Object)
        ' GetVersionContentsContextCompletedEvent is the delegate field Visual Basic creates
        ' behind the event. With no handler attached, the method returns without touching arg, so
        ' the result and any Error are dropped.
        If (Not (Me.GetVersionContentsContextCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed on as received. Handlers should
            ' check Error and Cancelled before reading a result, since a failed call has no usable
            ' one.
            RaiseEvent GetVersionContentsContextCompleted(Me, New GetVersionContentsContextCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Uses the same header and wrapping rules as the other operations. Here the request element
    ''' carries the node ID plus a Metadata and an Attachment object, which XmlSerializer writes
    ''' from their public members.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/AddVersion", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddVersion(ByVal ID As Integer, ByVal metadata As Metadata, ByVal attach As Attachment) As Version
        ' The returned Version is a new object deserialized from the response. It is never one of
        ' the arguments passed in.
        Dim results() As Object = Me.Invoke("AddVersion", New Object() {ID, metadata, attach})
        Return CType(results(0),Version)
    End Function
    
    ''' <summary>
    ''' The request may be written after this method has returned, so metadata and attach should
    ''' stay unchanged until EndAddVersion has been called.
    ''' </summary>
    Public Function BeginAddVersion(ByVal ID As Integer, ByVal metadata As Metadata, ByVal attach As Attachment, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("AddVersion", New Object() {ID, metadata, attach}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Rethrows any failure from the call that BeginAddVersion started, then casts index 0 to
    ''' Version; a missing element gives Nothing.
    ''' </summary>
    Public Function EndAddVersion(ByVal asyncResult As System.IAsyncResult) As Version
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Version)
    End Function
    
    ''' <summary>
    ''' Forwards with Nothing as userState. The event arguments' UserState will therefore be
    ''' Nothing.
    ''' </summary>
    Public Overloads Sub AddVersionAsync(ByVal ID As Integer, ByVal metadata As Metadata, ByVal attach As Attachment)
        Me.AddVersionAsync(ID, metadata, attach, Nothing)
    End Sub
    
    ''' <summary>
    ''' Each operation keeps its own callback field, so a finished AddVersion call is routed only to
    ''' AddVersionCompleted and never to another operation's event.
    ''' </summary>
    Public Overloads Sub AddVersionAsync(ByVal ID As Integer, ByVal metadata As Metadata, ByVal attach As Attachment, ByVal userState As Object)
        If (Me.AddVersionOperationCompleted Is Nothing) Then
            Me.AddVersionOperationCompleted = AddressOf Me.OnAddVersionOperationCompleted
        End If
        Me.InvokeAsync("AddVersion", New Object() {ID, metadata, attach}, Me.AddVersionOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Unlike the handlers for operations without a result, this one passes Results into the typed
    ''' arguments, so handlers can get the new Version from them.
    ''' </summary>
    Private Sub OnAddVersionOperationCompleted(ByVal arg As Object)
        If (Not (Me.AddVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AddVersionCompleted(Me, New AddVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends only ID and metadata, with no attachment, and returns a string where AddVersion
    ''' returns a Version.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/AddVersionContext", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddVersionContext(ByVal ID As Integer, ByVal metadata As Metadata) As String
        ' The two-element array must keep ID before metadata to match the request element's child
        ' order.
        Dim results() As Object = Me.Invoke("AddVersionContext", New Object() {ID, metadata})
        Return CType(results(0),String)
    End Function
    
    Public Function BeginAddVersionContext(ByVal ID As Integer, ByVal metadata As Metadata, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("AddVersionContext", New Object() {ID, metadata}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' As with the other End methods, any failure from the started call is rethrown here before
    ''' index 0 is cast to String.
    ''' </summary>
    Public Function EndAddVersionContext(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub AddVersionContextAsync(ByVal ID As Integer, ByVal metadata As Metadata)
        Me.AddVersionContextAsync(ID, metadata, Nothing)
    End Sub
    
    ''' <summary>
    ''' Follows the same pattern as the other event-based forms: the callback is created once, then
    ''' each call goes through InvokeAsync with the caller's userState.
    ''' </summary>
    Public Overloads Sub AddVersionContextAsync(ByVal ID As Integer, ByVal metadata As Metadata, ByVal userState As Object)
        If (Me.AddVersionContextOperationCompleted Is Nothing) Then
            Me.AddVersionContextOperationCompleted = AddressOf Me.OnAddVersionContextOperationCompleted
        End If
        Me.InvokeAsync("AddVersionContext", New Object() {ID, metadata}, Me.AddVersionContextOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' With no AddVersionContextCompleted handler, the string result is discarded along with any
    ''' error.
    ''' </summary>
    Private Sub OnAddVersionContextOperationCompleted(ByVal arg As Object)
        If (Not (Me.AddVersionContextCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AddVersionContextCompleted(Me, New AddVersionContextCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Has the same parameters and result type as AddVersion. Only the SOAP action and method name
    ''' differ, so any difference in behaviour between the two comes from the server.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/AddMajorVersion", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddMajorVersion(ByVal ID As Integer, ByVal metadata As Metadata, ByVal attach As Attachment) As Version
        ' The method name passed to Invoke selects the matching attribute-described message, so it
        ' must stay the same as this method's name for the serializer to find it.
        Dim results() As Object = Me.Invoke("AddMajorVersion", New Object() {ID, metadata, attach})
        Return CType(results(0),Version)
    End Function
    
    Public Function BeginAddMajorVersion(ByVal ID As Integer, ByVal metadata As Metadata, ByVal attach As Attachment, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("AddMajorVersion", New Object() {ID, metadata, attach}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Casts index 0 to Version in the same way as EndAddVersion.
    ''' </summary>
    Public Function EndAddMajorVersion(ByVal asyncResult As System.IAsyncResult) As Version
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Version)
    End Function
    
    Public Overloads Sub AddMajorVersionAsync(ByVal ID As Integer, ByVal metadata As Metadata, ByVal attach As Attachment)
        Me.AddMajorVersionAsync(ID, metadata, attach, Nothing)
    End Sub
    
    ''' <summary>
    ''' Completion is reported through AddMajorVersionCompleted and its own callback field, separate
    ''' from AddVersion's.
    ''' </summary>
    Public Overloads Sub AddMajorVersionAsync(ByVal ID As Integer, ByVal metadata As Metadata, ByVal attach As Attachment, ByVal userState As Object)
        If (Me.AddMajorVersionOperationCompleted Is Nothing) Then
            Me.AddMajorVersionOperationCompleted = AddressOf Me.OnAddMajorVersionOperationCompleted
        End If
        Me.InvokeAsync("AddMajorVersion", New Object() {ID, metadata, attach}, Me.AddMajorVersionOperationCompleted, userState)
    End Sub
    
    Private Sub OnAddMajorVersionOperationCompleted(ByVal arg As Object)
        If (Not (Me.AddMajorVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AddMajorVersionCompleted(Me, New AddMajorVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Mirrors AddVersionContext, sending only ID and metadata under its own action name and
    ''' returning a string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/AddMajorVersionContext", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddMajorVersionContext(ByVal ID As Integer, ByVal metadata As Metadata) As String
        Dim results() As Object = Me.Invoke("AddMajorVersionContext", New Object() {ID, metadata})
        Return CType(results(0),String)
    End Function
    
    Public Function BeginAddMajorVersionContext(ByVal ID As Integer, ByVal metadata As Metadata, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("AddMajorVersionContext", New Object() {ID, metadata}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Rethrows any failure from the started call, then returns the string at index 0, or Nothing
    ''' when the response holds no value.
    ''' </summary>
    Public Function EndAddMajorVersionContext(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub AddMajorVersionContextAsync(ByVal ID As Integer, ByVal metadata As Metadata)
        Me.AddMajorVersionContextAsync(ID, metadata, Nothing)
    End Sub
    
    ''' <summary>
    ''' Follows the same lazily created callback and InvokeAsync pattern as the other event-based
    ''' forms.
    ''' </summary>
    Public Overloads Sub AddMajorVersionContextAsync(ByVal ID As Integer, ByVal metadata As Metadata, ByVal userState As Object)
        If (Me.AddMajorVersionContextOperationCompleted Is Nothing) Then
            Me.AddMajorVersionContextOperationCompleted = AddressOf Me.OnAddMajorVersionContextOperationCompleted
        End If
        Me.InvokeAsync("AddMajorVersionContext", New Object() {ID, metadata}, Me.AddMajorVersionContextOperationCompleted, userState)
    End Sub
    
    Private Sub OnAddMajorVersionContextOperationCompleted(ByVal arg As Object)
        If (Not (Me.AddMajorVersionContextCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent AddMajorVersionContextCompleted(Me, New AddMajorVersionContextCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' numberToKeep is sent to the server as given. Zero, negative or very large values are not
    ''' checked here, so only the server decides what they mean.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/PurgeVersions", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub PurgeVersions(ByVal ID As Integer, ByVal numberToKeep As Integer)
        ' The returned array is ignored because this operation has no result. Failures still
        ' appear as exceptions from Invoke.
        Me.Invoke("PurgeVersions", New Object() {ID, numberToKeep})
    End Sub
    
    Public Function BeginPurgeVersions(ByVal ID As Integer, ByVal numberToKeep As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("PurgeVersions", New Object() {ID, numberToKeep}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Even without a result, this must be called to see whether the purge failed, because
    ''' EndInvoke is where such an exception is rethrown.
    ''' </summary>
    Public Sub EndPurgeVersions(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    Public Overloads Sub PurgeVersionsAsync(ByVal ID As Integer, ByVal numberToKeep As Integer)
        Me.PurgeVersionsAsync(ID, numberToKeep, Nothing)
    End Sub
    
    ''' <summary>
    ''' Reports through PurgeVersionsCompleted. Since there is no result, the event tells only
    ''' success, failure or cancellation.
    ''' </summary>
    Public Overloads Sub PurgeVersionsAsync(ByVal ID As Integer, ByVal numberToKeep As Integer, ByVal userState As Object)
        If (Me.PurgeVersionsOperationCompleted Is Nothing) Then
            Me.PurgeVersionsOperationCompleted = AddressOf Me.OnPurgeVersionsOperationCompleted
        End If
        Me.InvokeAsync("PurgeVersions", New Object() {ID, numberToKeep}, Me.PurgeVersionsOperationCompleted, userState)
    End Sub
    
    Private Sub OnPurgeVersionsOperationCompleted(ByVal arg As Object)
        If (Not (Me.PurgeVersionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Because the operation returns nothing, the plain AsyncCompletedEventArgs is used
            ' with invokeArgs.Results left out. Only Error, Cancelled and UserState reach the
            ' handler.
            RaiseEvent PurgeVersionsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends ID, versionNum and metadata in that order and returns a Version built from the
    ''' response.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/PromoteVersion", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function PromoteVersion(ByVal ID As Integer, ByVal versionNum As Integer, ByVal metadata As Metadata) As Version
        ' versionNum is passed through without checks, so the server handles an unknown or
        ' out-of-range version number.
        Dim results() As Object = Me.Invoke("PromoteVersion", New Object() {ID, versionNum, metadata})
        Return CType(results(0),Version)
    End Function
    
    Public Function BeginPromoteVersion(ByVal ID As Integer, ByVal versionNum As Integer, ByVal metadata As Metadata, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("PromoteVersion", New Object() {ID, versionNum, metadata}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Rethrows any failure from BeginPromoteVersion's call, then casts index 0 to Version.
    ''' </summary>
    Public Function EndPromoteVersion(ByVal asyncResult As System.IAsyncResult) As Version
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Version)
    End Function
    
    Public Overloads Sub PromoteVersionAsync(ByVal ID As Integer, ByVal versionNum As Integer, ByVal metadata As Metadata)
        Me.PromoteVersionAsync(ID, versionNum, metadata, Nothing)
    End Sub
    
    ''' <summary>
    ''' Completion goes to PromoteVersionCompleted, whose typed arguments carry Results so the
    ''' handler can read the Version.
    ''' </summary>
    Public Overloads Sub PromoteVersionAsync(ByVal ID As Integer, ByVal versionNum As Integer, ByVal metadata As Metadata, ByVal userState As Object)
        If (Me.PromoteVersionOperationCompleted Is Nothing) Then
            Me.PromoteVersionOperationCompleted = AddressOf Me.OnPromoteVersionOperationCompleted
        End If
        Me.InvokeAsync("PromoteVersion", New Object() {ID, versionNum, metadata}, Me.PromoteVersionOperationCompleted, userState)
    End Sub
    
    Private Sub OnPromoteVersionOperationCompleted(ByVal arg As Object)
        If (Not (Me.PromoteVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent PromoteVersionCompleted(Me, New PromoteVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' IsNullable set to true on the result element lets the response mark the array as nil, which
    ''' becomes Nothing. Callers must therefore allow for both Nothing and an empty array.
    ''' partialData is sent unchanged as a boolean.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/ListNodes", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ListNodes(ByVal parentID As Integer, ByVal partialData As Boolean) As <System.Xml.Serialization.XmlElementAttribute("ListNodesResult", IsNullable:=true)> Node()
        Dim results() As Object = Me.Invoke("ListNodes", New Object() {parentID, partialData})
        ' Nothing passes through the cast unchanged, so a nil result reaches the caller as Nothing
        ' and is not replaced by an empty array.
        Return CType(results(0),Node())
    End Function
    
    Public Function BeginListNodes(ByVal parentID As Integer, ByVal partialData As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ListNodes", New Object() {parentID, partialData}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the same array that may be Nothing as the blocking form, after rethrowing any
    ''' failure from the started call.
    ''' </summary>
    Public Function EndListNodes(ByVal asyncResult As System.IAsyncResult) As Node()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node())
    End Function
    
    Public Overloads Sub ListNodesAsync(ByVal parentID As Integer, ByVal partialData As Boolean)
        Me.ListNodesAsync(parentID, partialData, Nothing)
    End Sub
    
    ''' <summary>
    ''' Reports through ListNodesCompleted, with parentID and partialData sent in the same order as
    ''' the blocking form.
    ''' </summary>
    Public Overloads Sub ListNodesAsync(ByVal parentID As Integer, ByVal partialData As Boolean, ByVal userState As Object)
        If (Me.ListNodesOperationCompleted Is Nothing) Then
            Me.ListNodesOperationCompleted = AddressOf Me.OnListNodesOperationCompleted
        End If
        Me.InvokeAsync("ListNodes", New Object() {parentID, partialData}, Me.ListNodesOperationCompleted, userState)
    End Sub
    
    Private Sub OnListNodesOperationCompleted(ByVal arg As Object)
        If (Not (Me.ListNodesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ListNodesCompleted(Me, New ListNodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Does no paging of its own: each call sends one pageSpec as given and returns one
    ''' NodePageResult from the server.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/ListNodesByPage", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ListNodesByPage(ByVal parentID As Integer, ByVal pageSpec As NodePageSpecification) As NodePageResult
        ' pageSpec is serialized from its public members, so only the values it holds when the
        ' request is written are sent.
        Dim results() As Object = Me.Invoke("ListNodesByPage", New Object() {parentID, pageSpec})
        Return CType(results(0),NodePageResult)
    End Function
    
    Public Function BeginListNodesByPage(ByVal parentID As Integer, ByVal pageSpec As NodePageSpecification, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ListNodesByPage", New Object() {parentID, pageSpec}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Casts index 0 to NodePageResult after EndInvoke has rethrown any failure.
    ''' </summary>
    Public Function EndListNodesByPage(ByVal asyncResult As System.IAsyncResult) As NodePageResult
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),NodePageResult)
    End Function
    
    Public Overloads Sub ListNodesByPageAsync(ByVal parentID As Integer, ByVal pageSpec As NodePageSpecification)
        Me.ListNodesByPageAsync(parentID, pageSpec, Nothing)
    End Sub
    
    ''' <summary>
    ''' Reports through ListNodesByPageCompleted, using the same callback-once pattern as the other
    ''' event-based forms.
    ''' </summary>
    Public Overloads Sub ListNodesByPageAsync(ByVal parentID As Integer, ByVal pageSpec As NodePageSpecification, ByVal userState As Object)
        If (Me.ListNodesByPageOperationCompleted Is Nothing) Then
            Me.ListNodesByPageOperationCompleted = AddressOf Me.OnListNodesByPageOperationCompleted
        End If
        Me.InvokeAsync("ListNodesByPage", New Object() {parentID, pageSpec}, Me.ListNodesByPageOperationCompleted, userState)
    End Sub
    
    Private Sub OnListNodesByPageOperationCompleted(ByVal arg As Object)
        If (Not (Me.ListNodesByPageCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ListNodesByPageCompleted(Me, New ListNodesByPageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Returns an array that may be nil, in the same way as ListNodes, so Nothing is a possible
    ''' result alongside an empty array.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/ListReferences", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ListReferences(ByVal ID As Integer) As <System.Xml.Serialization.XmlElementAttribute("ListReferencesResult", IsNullable:=true)> Node()
        ' Even with a single argument, Invoke needs an Object array holding that one value.
        Dim results() As Object = Me.Invoke("ListReferences", New Object() {ID})
        Return CType(results(0),Node())
    End Function
    
    Public Function BeginListReferences(ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ListReferences", New Object() {ID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Casts index 0 to Node() after EndInvoke has rethrown any failure; a nil result comes back as
    ''' Nothing.
    ''' </summary>
    Public Function EndListReferences(ByVal asyncResult As System.IAsyncResult) As Node()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node())
    End Function
    
    Public Overloads Sub ListReferencesAsync(ByVal ID As Integer)
        Me.ListReferencesAsync(ID, Nothing)
    End Sub
    
    ''' <summary>
    ''' Reports through ListReferencesCompleted, which carries the possibly-Nothing array in its
    ''' Results.
    ''' </summary>
    Public Overloads Sub ListReferencesAsync(ByVal ID As Integer, ByVal userState As Object)
        If (Me.ListReferencesOperationCompleted Is Nothing) Then
            Me.ListReferencesOperationCompleted = AddressOf Me.OnListReferencesOperationCompleted
        End If
        Me.InvokeAsync("ListReferences", New Object() {ID}, Me.ListReferencesOperationCompleted, userState)
    End Sub
    
    Private Sub OnListReferencesOperationCompleted(ByVal arg As Object)
        If (Not (Me.ListReferencesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ListReferencesCompleted(Me, New ListReferencesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends the source ID, target parentID, newName and copyOptions in that order, and returns the
    ''' Node deserialized from the response.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/CopyNode", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CopyNode(ByVal ID As Integer, ByVal parentID As Integer, ByVal newName As String, ByVal copyOptions As CopyOptions) As Node
        ' Argument order in the array must match the signature, because swapping ID and parentID
        ' would still serialize without error, as both are Integers.
        Dim results() As Object = Me.Invoke("CopyNode", New Object() {ID, parentID, newName, copyOptions})
        Return CType(results(0),Node)
    End Function
    
    Public Function BeginCopyNode(ByVal ID As Integer, ByVal parentID As Integer, ByVal newName As String, ByVal copyOptions As CopyOptions, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CopyNode", New Object() {ID, parentID, newName, copyOptions}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Casts index 0 to Node after any failure from the started copy has been rethrown.
    ''' </summary>
    Public Function EndCopyNode(ByVal asyncResult As System.IAsyncResult) As Node
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Node)
    End Function
    
    Public Overloads Sub CopyNodeAsync(ByVal ID As Integer, ByVal parentID As Integer, ByVal newName As String, ByVal copyOptions As CopyOptions)
        Me.CopyNodeAsync(ID, parentID, newName, copyOptions, Nothing)
    End Sub
    
    ''' <summary>
    ''' Reports through CopyNodeCompleted, whose typed arguments wrap Results so the handler can
    ''' reach the copied Node.
    ''' </summary>
    Public Overloads Sub CopyNodeAsync(ByVal ID As Integer, ByVal parentID As Integer, ByVal newName As String, ByVal copyOptions As CopyOptions, ByVal userState As Object)
        If (Me.CopyNodeOperationCompleted Is Nothing) Then
            Me.CopyNodeOperationCompleted = AddressOf Me.OnCopyNodeOperationCompleted
        End If
        Me.InvokeAsync("CopyNode", New Object() {ID, parentID, newName, copyOptions}, Me.CopyNodeOperationCompleted, userState)
    End Sub
    
    Private Sub OnCopyNodeOperationCompleted(ByVal arg As Object)
        If (Not (Me.CopyNodeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CopyNodeCompleted(Me, New CopyNodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Has no result: a normal return means the server reported no fault, and a failure is raised
    ''' as an exception.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/DeleteNode", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub DeleteNode(ByVal ID As Integer)
        ' The returned array is ignored because the operation defines no output.
        Me.Invoke("DeleteNode", New Object() {ID})
    End Sub
    
    Public Function BeginDeleteNode(ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DeleteNode", New Object() {ID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Must still be called after BeginDeleteNode, because that is where a failed delete is
    ''' rethrown.
    ''' </summary>
    Public Sub EndDeleteNode(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    Public Overloads Sub DeleteNodeAsync(ByVal ID As Integer)
        Me.DeleteNodeAsync(ID, Nothing)
    End Sub
    
    ''' <summary>
    ''' Reports through DeleteNodeCompleted; since there is no result, the event tells only success,
    ''' failure or cancellation.
    ''' </summary>
    Public Overloads Sub DeleteNodeAsync(ByVal ID As Integer, ByVal userState As Object)
        If (Me.DeleteNodeOperationCompleted Is Nothing) Then
            Me.DeleteNodeOperationCompleted = AddressOf Me.OnDeleteNodeOperationCompleted
        End If
        Me.InvokeAsync("DeleteNode", New Object() {ID}, Me.DeleteNodeOperationCompleted, userState)
    End Sub
    
    Private Sub OnDeleteNodeOperationCompleted(ByVal arg As Object)
        If (Not (Me.DeleteNodeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Uses plain AsyncCompletedEventArgs, as PurgeVersions does, because DeleteNode has no
            ' Results to pass on.
            RaiseEvent DeleteNodeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the same four arguments as CopyNode but returns nothing, so no Node describing the
    ''' moved item comes back from this call.
    ''' </summary>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/MoveNode", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub MoveNode(ByVal ID As Integer, ByVal parentID As Integer, ByVal newName As String, ByVal moveOptions As MoveOptions)
        ' The argument order must match the signature for the same reason as in CopyNode.
        Me.Invoke("MoveNode", New Object() {ID, parentID, newName, moveOptions})
    End Sub
    
    Public Function BeginMoveNode(ByVal ID As Integer, ByVal parentID As Integer, ByVal newName As String, ByVal moveOptions As MoveOptions, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("MoveNode", New Object() {ID, parentID, newName, moveOptions}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Rethrows any failure from the move started by BeginMoveNode. It has no value to return.
    ''' </summary>
    Public Sub EndMoveNode(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' Forwards with Nothing as userState to the overload that also takes a userState.
    ''' </summary>
    Public Overloads Sub MoveNodeAsync(ByVal ID As Integer, ByVal parentID As Integer, ByVal newName As String, ByVal moveOptions As MoveOptions)
        Me.MoveNodeAsync(ID, parentID, newName, moveOptions, Nothing)
    End Sub
    
End Class

' Wraps SOAP operations on a remote document store as methods of a SoapHttpClientProtocol proxy:
' moving nodes, updating, deleting, locking and unlocking versions and releases, creating, listing
' and fetching releases, reading node audit records whole or paged, and creating folders. Each
' operation comes in up to three shapes, and every shape passes through the base class. There is a
' blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an
' event-based XxxAsync call through InvokeAsync. The XxxAsync call completes in a private
' OnXxxOperationCompleted handler, which raises the public XxxCompleted event. Every decorated
' operation declares the OTAuthenticationValue member as an InOut SOAP header. That member goes
' out with the request and is overwritten from the response header, so consecutive calls carry the
' latest value forward.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DocumentManagement
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    Public Overloads Sub MoveNodeAsync(ByVal ID As Integer, ByVal parentID As Integer, ByVal newName As String, ByVal moveOptions As MoveOptions, ByVal userState As Object)
        ' The completion delegate is built only on the first async MoveNode call and then kept in
        ' this field, so later calls reuse the same SendOrPostCallback instead of allocating a new
        ' one each time.
        If (Me.MoveNodeOperationCompleted Is Nothing) Then
            Me.MoveNodeOperationCompleted = AddressOf Me.OnMoveNodeOperationCompleted
        End If
        ' InvokeAsync maps the array onto the MoveNode method's parameters by position, so the
        ' order ID, parentID, newName, moveOptions must match that method's declaration. userState
        ' identifies this pending call: the base class rejects a new call whose state is still in
        ' flight, and CancelAsync(userState) targets this one.
        Me.InvokeAsync("MoveNode", New Object() {ID, parentID, newName, moveOptions}, Me.MoveNodeOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The base class calls this through the AsyncOperation it captured in InvokeAsync. When the
    ''' calling thread had a synchronization context, such as a UI thread, the handler runs back on
    ''' that context.
    ''' </summary>
    Private Sub OnMoveNodeOperationCompleted(ByVal arg As Object)
        ' MoveNodeCompletedEvent is the delegate behind the MoveNodeCompleted event. With no
        ' subscriber, nothing is raised, and an error from the call goes unseen rather than being
        ' thrown anywhere.
        If (Not (Me.MoveNodeCompletedEvent) Is Nothing) Then
            ' The base class hands its InvokeCompletedEventArgs to this callback as a plain
            ' Object, so the cast recovers Error, Cancelled, UserState and Results.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' MoveNode returns no value, so plain AsyncCompletedEventArgs is enough and Results is
            ' not passed on. A handler has to check Error and Cancelled itself before assuming the
            ' move happened.
            RaiseEvent MoveNodeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/UpdateVersion", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opent"& _ 
        "ext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub UpdateVersion(ByVal version As Version)
        ' Invoke blocks until the response arrives and throws SoapException when the server
        ' returns a fault. The returned array is discarded because UpdateVersion yields no value.
        ' The version object is written into the request body by XmlSerializer from its public
        ' members.
        Me.Invoke("UpdateVersion", New Object() {version})
    End Sub
    
    '''<remarks/>
    Public Function BeginUpdateVersion(ByVal version As Version, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Returns at once without waiting. Unlike the UpdateVersionAsync path, the callback is not
        ' marshalled back to the caller's synchronization context, and asyncState comes back as
        ' the IAsyncResult's AsyncState.
        Return Me.BeginInvoke("UpdateVersion", New Object() {version}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndUpdateVersion(ByVal asyncResult As System.IAsyncResult)
        ' The IAsyncResult must be the one BeginUpdateVersion returned on this proxy. This call
        ' blocks if the request has not finished and rethrows any fault or transport error raised
        ' during it, so it must still be called even though there is no result.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UpdateVersionAsync(ByVal version As Version)
        ' Passing Nothing as user state means only CancelAsync(Nothing) can single this call
        ' out later.
        Me.UpdateVersionAsync(version, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UpdateVersionAsync(ByVal version As Version, ByVal userState As Object)
        ' The delegate is created lazily, as for every other async operation here, so an
        ' UpdateVersionAsync call after the first reuses the cached callback.
        If (Me.UpdateVersionOperationCompleted Is Nothing) Then
            Me.UpdateVersionOperationCompleted = AddressOf Me.OnUpdateVersionOperationCompleted
        End If
        ' The single-element array matches the single version parameter. The base class uses the
        ' method name to find the SOAP action and the serializer for that operation.
        Me.InvokeAsync("UpdateVersion", New Object() {version}, Me.UpdateVersionOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateVersionOperationCompleted(ByVal arg As Object)
        ' The UpdateVersionCompleted event is raised only if some handler is attached. Otherwise
        ' the completion is dropped without a trace.
        If (Not (Me.UpdateVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error is Nothing on success. Cancelled is True only when CancelAsync was called with
            ' this call's UserState before it finished.
            RaiseEvent UpdateVersionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/DeleteVersion", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opent"& _ 
        "ext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub DeleteVersion(ByVal ID As Integer, ByVal versionNum As Integer)
        ' Arguments are sent in the order ID, then versionNum. For example, DeleteVersion(42, 3)
        ' sends {42, 3}. Swapping them would send 3 as the ID and 42 as the version number, so the
        ' server would act on a different version.
        Me.Invoke("DeleteVersion", New Object() {ID, versionNum})
    End Sub
    
    '''<remarks/>
    Public Function BeginDeleteVersion(ByVal ID As Integer, ByVal versionNum As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The same two-value array as the blocking call, so the wire request is identical. Only
        ' the waiting is moved to EndDeleteVersion or the callback.
        Return Me.BeginInvoke("DeleteVersion", New Object() {ID, versionNum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndDeleteVersion(ByVal asyncResult As System.IAsyncResult)
        ' A server fault for the delete surfaces here as an exception, because this is where
        ' EndInvoke completes the call.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DeleteVersionAsync(ByVal ID As Integer, ByVal versionNum As Integer)
        ' Delegates to the three-argument overload with Nothing as the state, so two such calls in
        ' flight at once collide on the same state key.
        Me.DeleteVersionAsync(ID, versionNum, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DeleteVersionAsync(ByVal ID As Integer, ByVal versionNum As Integer, ByVal userState As Object)
        If (Me.DeleteVersionOperationCompleted Is Nothing) Then
            Me.DeleteVersionOperationCompleted = AddressOf Me.OnDeleteVersionOperationCompleted
        End If
        ' InvokeAsync starts the request and returns at once. The outcome arrives later through
        ' OnDeleteVersionOperationCompleted.
        Me.InvokeAsync("DeleteVersion", New Object() {ID, versionNum}, Me.DeleteVersionOperationCompleted, userState)
    End Sub
    
    Private Sub OnDeleteVersionOperationCompleted(ByVal arg As Object)
        ' With no DeleteVersionCompleted handler attached, a failed delete started through
        ' DeleteVersionAsync is never reported.
        If (Not (Me.DeleteVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The deletion has no return value, so only the error, cancel flag and user state
            ' reach the handler.
            RaiseEvent DeleteVersionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/LockVersion", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.co"& _ 
        "m", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub LockVersion(ByVal ID As Integer, ByVal versionNum As Integer)
        ' LockVersion and UnlockVersion send the same {ID, versionNum} pair. Only the operation
        ' name and the SOAP action string differ between them.
        Me.Invoke("LockVersion", New Object() {ID, versionNum})
    End Sub
    
    '''<remarks/>
    Public Function BeginLockVersion(ByVal ID As Integer, ByVal versionNum As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Pairs with EndLockVersion. The IAsyncResult returned here is the only handle for
        ' collecting the outcome.
        Return Me.BeginInvoke("LockVersion", New Object() {ID, versionNum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndLockVersion(ByVal asyncResult As System.IAsyncResult)
        ' Calling this before the lock request completes blocks the current thread until it does.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub LockVersionAsync(ByVal ID As Integer, ByVal versionNum As Integer)
        ' Passes Nothing as the user state, so this call cannot be told apart from other
        ' state-less calls when cancelling.
        Me.LockVersionAsync(ID, versionNum, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub LockVersionAsync(ByVal ID As Integer, ByVal versionNum As Integer, ByVal userState As Object)
        If (Me.LockVersionOperationCompleted Is Nothing) Then
            Me.LockVersionOperationCompleted = AddressOf Me.OnLockVersionOperationCompleted
        End If
        ' The arguments follow the LockVersion parameter order: node ID first, then version
        ' number.
        Me.InvokeAsync("LockVersion", New Object() {ID, versionNum}, Me.LockVersionOperationCompleted, userState)
    End Sub
    
    Private Sub OnLockVersionOperationCompleted(ByVal arg As Object)
        ' Checks the backing delegate of LockVersionCompleted. If no one listens, the lock outcome
        ' is discarded.
        If (Not (Me.LockVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A failed lock appears only as a non-Nothing Error in these arguments. No exception
            ' is thrown on this path.
            RaiseEvent LockVersionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/UnlockVersion", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.c"& _ 
        "om", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub UnlockVersion(ByVal ID As Integer, ByVal versionNum As Integer)
        ' Throws SoapException on a server fault, in the same way as the LockVersion call it
        ' mirrors.
        Me.Invoke("UnlockVersion", New Object() {ID, versionNum})
    End Sub
    
    '''<remarks/>
    Public Function BeginUnlockVersion(ByVal ID As Integer, ByVal versionNum As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The callback receives the IAsyncResult, which must then be passed to EndUnlockVersion to
        ' finish the call.
        Return Me.BeginInvoke("UnlockVersion", New Object() {ID, versionNum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndUnlockVersion(ByVal asyncResult As System.IAsyncResult)
        ' Rethrows any error from the unlock request. Skipping this call leaves such an error
        ' unobserved.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UnlockVersionAsync(ByVal ID As Integer, ByVal versionNum As Integer)
        ' The convenience overload fixes the user state to Nothing.
        Me.UnlockVersionAsync(ID, versionNum, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UnlockVersionAsync(ByVal ID As Integer, ByVal versionNum As Integer, ByVal userState As Object)
        If (Me.UnlockVersionOperationCompleted Is Nothing) Then
            Me.UnlockVersionOperationCompleted = AddressOf Me.OnUnlockVersionOperationCompleted
        End If
        ' The base class keeps this call registered under userState until it completes or is
        ' cancelled.
        Me.InvokeAsync("UnlockVersion", New Object() {ID, versionNum}, Me.UnlockVersionOperationCompleted, userState)
    End Sub
    
    Private Sub OnUnlockVersionOperationCompleted(ByVal arg As Object)
        ' No UnlockVersionCompleted subscriber means the result is ignored.
        If (Not (Me.UnlockVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Only the status fields are forwarded, because the unlock returns no data.
            RaiseEvent UnlockVersionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/CreateRelease", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext"& _ 
        ".com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CreateRelease(ByVal ID As Integer, ByVal major As Boolean, ByVal releaseName As String) As CompoundDocRelease
        ' The blocking call returns an array whose element 0 holds the operation's return value.
        ' For example, CreateRelease(42, True, "R1") sends {42, True, "R1"}, and the deserialized
        ' CompoundDocRelease comes back as results(0).
        Dim results() As Object = Me.Invoke("CreateRelease", New Object() {ID, major, releaseName})
        ' CType passes Nothing through when the response holds no release element. It throws
        ' InvalidCastException if results(0) is of any other type.
        Return CType(results(0),CompoundDocRelease)
    End Function
    
    '''<remarks/>
    Public Function BeginCreateRelease(ByVal ID As Integer, ByVal major As Boolean, ByVal releaseName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' major is sent as a Boolean here. By contrast, GetRelease, DeleteRelease, LockRelease and
        ' UnlockRelease take integer major and minor numbers.
        Return Me.BeginInvoke("CreateRelease", New Object() {ID, major, releaseName}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndCreateRelease(ByVal asyncResult As System.IAsyncResult) As CompoundDocRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unwraps index 0 the same way as the blocking CreateRelease, so the Nothing and cast
        ' behaviour match.
        Return CType(results(0),CompoundDocRelease)
    End Function
    
    '''<remarks/>
    Public Overloads Sub CreateReleaseAsync(ByVal ID As Integer, ByVal major As Boolean, ByVal releaseName As String)
        ' Same delegation pattern, with a Nothing user state.
        Me.CreateReleaseAsync(ID, major, releaseName, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub CreateReleaseAsync(ByVal ID As Integer, ByVal major As Boolean, ByVal releaseName As String, ByVal userState As Object)
        If (Me.CreateReleaseOperationCompleted Is Nothing) Then
            Me.CreateReleaseOperationCompleted = AddressOf Me.OnCreateReleaseOperationCompleted
        End If
        ' The three values follow CreateRelease's parameter order: ID, major, releaseName.
        Me.InvokeAsync("CreateRelease", New Object() {ID, major, releaseName}, Me.CreateReleaseOperationCompleted, userState)
    End Sub
    
    Private Sub OnCreateReleaseOperationCompleted(ByVal arg As Object)
        If (Not (Me.CreateReleaseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Unlike the void operations, this handler passes the Results array to
            ' CreateReleaseCompletedEventArgs together with the status fields. The returned
            ' release therefore reaches the handler through that type.
            RaiseEvent CreateReleaseCompleted(Me, New CreateReleaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/ListReleases", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentex"& _ 
        "t.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ListReleases(ByVal ID As Integer) As <System.Xml.Serialization.XmlElementAttribute("ListReleasesResult", IsNullable:=true)> CompoundDocRelease()
        ' The result element is named ListReleasesResult and marked IsNullable. A nil element
        ' therefore comes back as Nothing, and callers need to handle Nothing as well as a
        ' zero-length array.
        Dim results() As Object = Me.Invoke("ListReleases", New Object() {ID})
        ' Casts to an array of CompoundDocRelease. A Nothing result stays Nothing, and a wrong
        ' type throws InvalidCastException.
        Return CType(results(0),CompoundDocRelease())
    End Function
    
    '''<remarks/>
    Public Function BeginListReleases(ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Only the node ID is sent, as a one-element array.
        Return Me.BeginInvoke("ListReleases", New Object() {ID}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndListReleases(ByVal asyncResult As System.IAsyncResult) As CompoundDocRelease()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Has the same Nothing-or-array outcome as the blocking ListReleases.
        Return CType(results(0),CompoundDocRelease())
    End Function
    
    '''<remarks/>
    Public Overloads Sub ListReleasesAsync(ByVal ID As Integer)
        ' Forwards with Nothing as the user state.
        Me.ListReleasesAsync(ID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub ListReleasesAsync(ByVal ID As Integer, ByVal userState As Object)
        If (Me.ListReleasesOperationCompleted Is Nothing) Then
            Me.ListReleasesOperationCompleted = AddressOf Me.OnListReleasesOperationCompleted
        End If
        ' The single-element argument array must line up with ListReleases' sole ID parameter.
        Me.InvokeAsync("ListReleases", New Object() {ID}, Me.ListReleasesOperationCompleted, userState)
    End Sub
    
    Private Sub OnListReleasesOperationCompleted(ByVal arg As Object)
        If (Not (Me.ListReleasesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The Results array is handed on, so the listed releases reach the handler through
            ' ListReleasesCompletedEventArgs.
            RaiseEvent ListReleasesCompleted(Me, New ListReleasesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetRelease", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com"& _ 
        "", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetRelease(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer) As CompoundDocRelease
        ' A release is addressed by node ID plus integer major and minor numbers. For example,
        ' GetRelease(42, 2, 1) sends {42, 2, 1}.
        Dim results() As Object = Me.Invoke("GetRelease", New Object() {ID, major, minor})
        ' Takes the single return value from index 0. The cast leaves Nothing as Nothing.
        Return CType(results(0),CompoundDocRelease)
    End Function
    
    '''<remarks/>
    Public Function BeginGetRelease(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The argument triple matches the blocking call exactly.
        Return Me.BeginInvoke("GetRelease", New Object() {ID, major, minor}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetRelease(ByVal asyncResult As System.IAsyncResult) As CompoundDocRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' EndInvoke throws on failure before the cast is reached, so a returned value always comes
        ' from a successful response.
        Return CType(results(0),CompoundDocRelease)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetReleaseAsync(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer)
        Me.GetReleaseAsync(ID, major, minor, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetReleaseAsync(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer, ByVal userState As Object)
        ' Lazily creates and caches the completion delegate for GetRelease.
        If (Me.GetReleaseOperationCompleted Is Nothing) Then
            Me.GetReleaseOperationCompleted = AddressOf Me.OnGetReleaseOperationCompleted
        End If
        Me.InvokeAsync("GetRelease", New Object() {ID, major, minor}, Me.GetReleaseOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetReleaseOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetReleaseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' GetReleaseCompletedEventArgs receives the Results array along with Error, Cancelled
            ' and UserState.
            RaiseEvent GetReleaseCompleted(Me, New GetReleaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/DeleteRelease", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentex"& _ 
        "t.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub DeleteRelease(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer)
        ' DeleteRelease, LockRelease and UnlockRelease all take the same ID, major, minor triple
        ' as GetRelease, in that order.
        Me.Invoke("DeleteRelease", New Object() {ID, major, minor})
    End Sub
    
    '''<remarks/>
    Public Function BeginDeleteRelease(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DeleteRelease", New Object() {ID, major, minor}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndDeleteRelease(ByVal asyncResult As System.IAsyncResult)
        ' There is no result to unwrap, but a delete failure is rethrown here.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DeleteReleaseAsync(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer)
        ' Delegates with Nothing as the state.
        Me.DeleteReleaseAsync(ID, major, minor, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DeleteReleaseAsync(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer, ByVal userState As Object)
        If (Me.DeleteReleaseOperationCompleted Is Nothing) Then
            Me.DeleteReleaseOperationCompleted = AddressOf Me.OnDeleteReleaseOperationCompleted
        End If
        ' Starts the delete without blocking. The outcome comes back through
        ' OnDeleteReleaseOperationCompleted.
        Me.InvokeAsync("DeleteRelease", New Object() {ID, major, minor}, Me.DeleteReleaseOperationCompleted, userState)
    End Sub
    
    Private Sub OnDeleteReleaseOperationCompleted(ByVal arg As Object)
        ' Nothing is raised when DeleteReleaseCompleted has no handler.
        If (Not (Me.DeleteReleaseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Only the status fields travel to the handler, because the delete returns no value.
            RaiseEvent DeleteReleaseCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/LockRelease", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.co"& _ 
        "m", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub LockRelease(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer)
        ' The blocking lock throws on a server fault and otherwise returns once the server has
        ' replied.
        Me.Invoke("LockRelease", New Object() {ID, major, minor})
    End Sub
    
    '''<remarks/>
    Public Function BeginLockRelease(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LockRelease", New Object() {ID, major, minor}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndLockRelease(ByVal asyncResult As System.IAsyncResult)
        ' Completes the Begin call and surfaces any error from it.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub LockReleaseAsync(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer)
        Me.LockReleaseAsync(ID, major, minor, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub LockReleaseAsync(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer, ByVal userState As Object)
        If (Me.LockReleaseOperationCompleted Is Nothing) Then
            Me.LockReleaseOperationCompleted = AddressOf Me.OnLockReleaseOperationCompleted
        End If
        ' The arguments follow LockRelease's order: ID, major, minor.
        Me.InvokeAsync("LockRelease", New Object() {ID, major, minor}, Me.LockReleaseOperationCompleted, userState)
    End Sub
    
    Private Sub OnLockReleaseOperationCompleted(ByVal arg As Object)
        If (Not (Me.LockReleaseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The handler learns of success only from a Nothing Error and a False Cancelled.
            RaiseEvent LockReleaseCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/UnlockRelease", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentex"& _ 
        "t.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub UnlockRelease(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer)
        ' Sends the same triple as LockRelease, under the UnlockRelease action.
        Me.Invoke("UnlockRelease", New Object() {ID, major, minor})
    End Sub
    
    '''<remarks/>
    Public Function BeginUnlockRelease(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UnlockRelease", New Object() {ID, major, minor}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndUnlockRelease(ByVal asyncResult As System.IAsyncResult)
        ' Blocks until the unlock finishes, then rethrows any fault.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UnlockReleaseAsync(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer)
        Me.UnlockReleaseAsync(ID, major, minor, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UnlockReleaseAsync(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer, ByVal userState As Object)
        If (Me.UnlockReleaseOperationCompleted Is Nothing) Then
            Me.UnlockReleaseOperationCompleted = AddressOf Me.OnUnlockReleaseOperationCompleted
        End If
        ' userState must not match another pending call on this proxy.
        Me.InvokeAsync("UnlockRelease", New Object() {ID, major, minor}, Me.UnlockReleaseOperationCompleted, userState)
    End Sub
    
    Private Sub OnUnlockReleaseOperationCompleted(ByVal arg As Object)
        If (Not (Me.UnlockReleaseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The status-only event arguments reflect that UnlockRelease returns nothing.
            RaiseEvent UnlockReleaseCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetNodeAuditRecords", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentex"& _ 
        "t.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetNodeAuditRecords(ByVal ID As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetNodeAuditRecordsResult", IsNullable:=true)> NodeAuditRecord()
        ' The element GetNodeAuditRecordsResult is nullable, so a node reply with a nil element
        ' yields Nothing rather than an empty array.
        Dim results() As Object = Me.Invoke("GetNodeAuditRecords", New Object() {ID})
        ' The cast to a NodeAuditRecord array keeps Nothing as Nothing.
        Return CType(results(0),NodeAuditRecord())
    End Function
    
    '''<remarks/>
    Public Function BeginGetNodeAuditRecords(ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetNodeAuditRecords", New Object() {ID}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetNodeAuditRecords(ByVal asyncResult As System.IAsyncResult) As NodeAuditRecord()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Shares the Nothing-or-array outcome of the blocking call.
        Return CType(results(0),NodeAuditRecord())
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetNodeAuditRecordsAsync(ByVal ID As Integer)
        ' Nothing counts as a user state: CancelAsync(Nothing) cancels this call, and another
        ' call without one fails while this one is pending.
        Me.GetNodeAuditRecordsAsync(ID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetNodeAuditRecordsAsync(ByVal ID As Integer, ByVal userState As Object)
        If (Me.GetNodeAuditRecordsOperationCompleted Is Nothing) Then
            Me.GetNodeAuditRecordsOperationCompleted = AddressOf Me.OnGetNodeAuditRecordsOperationCompleted
        End If
        ' Sends the single node ID under the GetNodeAuditRecords operation.
        Me.InvokeAsync("GetNodeAuditRecords", New Object() {ID}, Me.GetNodeAuditRecordsOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetNodeAuditRecordsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetNodeAuditRecordsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The audit records reach the handler through GetNodeAuditRecordsCompletedEventArgs,
            ' built from invokeArgs.Results.
            RaiseEvent GetNodeAuditRecordsCompleted(Me, New GetNodeAuditRecordsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetPagedNodeAuditData", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.o"& _ 
        "pentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetPagedNodeAuditData(ByVal ID As Integer, ByVal pageHandle As PageHandle) As PagedNodeAuditData
        ' The pageHandle object is serialized into the request as given, after the node ID. The
        ' response's single value is a PagedNodeAuditData.
        Dim results() As Object = Me.Invoke("GetPagedNodeAuditData", New Object() {ID, pageHandle})
        ' Casts results(0) and leaves Nothing unchanged.
        Return CType(results(0),PagedNodeAuditData)
    End Function
    
    '''<remarks/>
    Public Function BeginGetPagedNodeAuditData(ByVal ID As Integer, ByVal pageHandle As PageHandle, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetPagedNodeAuditData", New Object() {ID, pageHandle}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetPagedNodeAuditData(ByVal asyncResult As System.IAsyncResult) As PagedNodeAuditData
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Has the same unwrapping as the blocking GetPagedNodeAuditData.
        Return CType(results(0),PagedNodeAuditData)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetPagedNodeAuditDataAsync(ByVal ID As Integer, ByVal pageHandle As PageHandle)
        ' Uses Nothing as the user state, so only one such state-less call can be pending at a
        ' time.
        Me.GetPagedNodeAuditDataAsync(ID, pageHandle, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetPagedNodeAuditDataAsync(ByVal ID As Integer, ByVal pageHandle As PageHandle, ByVal userState As Object)
        If (Me.GetPagedNodeAuditDataOperationCompleted Is Nothing) Then
            Me.GetPagedNodeAuditDataOperationCompleted = AddressOf Me.OnGetPagedNodeAuditDataOperationCompleted
        End If
        ' The argument order ID, pageHandle must match GetPagedNodeAuditData's parameters.
        Me.InvokeAsync("GetPagedNodeAuditData", New Object() {ID, pageHandle}, Me.GetPagedNodeAuditDataOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetPagedNodeAuditDataOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetPagedNodeAuditDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The paged result is handed on through GetPagedNodeAuditDataCompletedEventArgs.
            RaiseEvent GetPagedNodeAuditDataCompleted(Me, New GetPagedNodeAuditDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
     System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/CreateFolder", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com"& _ 
        "", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CreateFolder(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal metadata As Metadata) As Node
        ' The parent ID comes first, then name, comment and metadata. The array must keep that
        ' order because the serializer assigns values by position.
        Dim results() As Object = Me.Invoke("CreateFolder", New Object() {parentID, name, comment, metadata})
        ' Returns the Node deserialized from the response, or Nothing if the response carries
        ' none.
        Return CType(results(0),Node)
    End Function
    
    '''<remarks/>
    Public Function BeginCreateFolder(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal metadata As Metadata, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts CreateFolder without blocking, with the same four arguments in the same order as
        ' the blocking call.
        Return Me.BeginInvoke("CreateFolder", New Object() {parentID, name, comment, metadata}, callback, asyncState)
    End Function
    
End Class

' Client proxy for a document-management SOAP service that creates, deletes and fetches renditions
' and updates nodes and categories, together with the XML-serialized data types those calls
' exchange. Each operation comes in three forms built on SoapHttpClientProtocol: a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based XxxAsync
' call through InvokeAsync. The event-based form routes completion through a cached
' SendOrPostCallback to a private handler, which raises the matching Completed event. Every
' operation binds the SOAP header held in the member named OTAuthenticationValue as InOut, so that
' header is sent with each request and updated from each response. The data classes are property
' bags whose attributes fix their XML names and namespaces. ServiceDataObject1 roots a hierarchy
' whose subclasses are registered with the serializer, so values typed as a base class travel with
' an xsi:type marker naming the concrete class.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DocumentManagement
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion delegate for CreateRenditionAsync. It stays Nothing until the first event-based
    ''' call, then is reused for every later call on this instance, so it is created at most once
    ''' per proxy.
    ''' </summary>
    Private CreateRenditionOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Lazily created completion delegate for CreateRenditionContextAsync, following the same
    ''' once-per-instance rule.
    ''' </summary>
    Private CreateRenditionContextOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Lazily created completion delegate for DeleteRenditionAsync.
    ''' </summary>
    Private DeleteRenditionOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Lazily created completion delegate for GetRenditionContentsAsync.
    ''' </summary>
    Private GetRenditionContentsOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Lazily created completion delegate for GetRenditionContentsContextAsync.
    ''' </summary>
    Private GetRenditionContentsContextOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Lazily created completion delegate for UpdateNodeAsync.
    ''' </summary>
    Private UpdateNodeOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Lazily created completion delegate for UpdateCategoryAsync.
    ''' </summary>
    Private UpdateCategoryOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion handler for the ListRenditions event-based path. InvokeAsync hands it an
    ''' InvokeCompletedEventArgs boxed as Object, carrying the decoded Results array together with
    ''' the Error, Cancelled and UserState of the call.
    ''' </summary>
    Private Sub OnListRenditionsOperationCompleted(ByVal arg As Object)
        ' The event's backing delegate is Nothing when no handler is attached. Checking it first
        ' skips both the cast and the allocation of the event args in that case.
        If (Not (Me.ListRenditionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState pass through unchanged. Handlers should
            ' check Error and Cancelled before using the result, because a failed or cancelled
            ' call has no decoded response.
            RaiseEvent ListRenditionsCompleted(Me, New ListRenditionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut)> _
     <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/CreateRendition", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function CreateRendition(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String, ByVal attach As Attachment) As Version
        ' The string must match this method's name: the base class uses it to find this method's
        ' SOAP action, namespaces and parameter layout. In the wrapped literal style the four
        ' arguments become child elements of a CreateRendition request element, in this array
        ' order. A SOAP fault returned by the service surfaces as an exception thrown from Invoke.
        Dim results() As Object = Me.Invoke("CreateRendition", New Object() {nodeID, versionNum, renditionType, attach})
        ' Element 0 of the results array is the decoded return value. If the response carried no
        ' Version, it is Nothing and CType passes Nothing through.
        Return CType(results(0),Version)
    End Function
    
    '''<remarks/>
    Public Function BeginCreateRendition(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String, ByVal attach As Attachment, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the same request without blocking. The callback runs when the reply arrives, and
        ' asyncState comes back through the returned IAsyncResult. Every Begin call needs a
        ' matching EndCreateRendition to collect the result or the error.
        Return Me.BeginInvoke("CreateRendition", New Object() {nodeID, versionNum, renditionType, attach}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndCreateRendition(ByVal asyncResult As System.IAsyncResult) As Version
        ' EndInvoke waits if the call is still running. It rethrows any fault or transport error
        ' raised during the call, so Begin/End users see exceptions here rather than from the
        ' Begin method.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The result is read the same way as in the blocking form: element 0, cast to Version.
        Return CType(results(0),Version)
    End Function
    
    '''<remarks/>
    Public Overloads Sub CreateRenditionAsync(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String, ByVal attach As Attachment)
        ' Convenience overload that passes Nothing as userState, so the Completed event args carry
        ' no caller state.
        Me.CreateRenditionAsync(nodeID, versionNum, renditionType, attach, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub CreateRenditionAsync(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String, ByVal attach As Attachment, ByVal userState As Object)
        ' One-time binding of the completion delegate. After the first call on an instance this
        ' test is false.
        If (Me.CreateRenditionOperationCompleted Is Nothing) Then
            Me.CreateRenditionOperationCompleted = AddressOf Me.OnCreateRenditionOperationCompleted
        End If
        ' InvokeAsync captures the caller's synchronization context and returns at once. When the
        ' response arrives, the cached delegate runs through that context, so in a UI application
        ' CreateRenditionCompleted is raised on the thread that started the call. userState tags
        ' the pending call for CancelAsync and is echoed back in the event args. Concurrent
        ' pending calls need distinct userState objects to be told apart.
        Me.InvokeAsync("CreateRendition", New Object() {nodeID, versionNum, renditionType, attach}, Me.CreateRenditionOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Converts the library's InvokeCompletedEventArgs into operation-specific args, whose result
    ''' is the Version decoded by InvokeAsync.
    ''' </summary>
    Private Sub OnCreateRenditionOperationCompleted(ByVal arg As Object)
        If (Not (Me.CreateRenditionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CreateRenditionCompleted(Me, New CreateRenditionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut)> _
     <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/CreateRenditionContext", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function CreateRenditionContext(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String) As String
        ' Same request shape as CreateRendition minus the attachment. The reply is decoded as a
        ' single string taken from element 0.
        Dim results() As Object = Me.Invoke("CreateRenditionContext", New Object() {nodeID, versionNum, renditionType})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginCreateRenditionContext(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Non-blocking start of CreateRenditionContext; it must be finished with
        ' EndCreateRenditionContext.
        Return Me.BeginInvoke("CreateRenditionContext", New Object() {nodeID, versionNum, renditionType}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndCreateRenditionContext(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any error from the asynchronous call, then returns element 0 as a string.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub CreateRenditionContextAsync(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String)
        ' Convenience overload with no caller state.
        Me.CreateRenditionContextAsync(nodeID, versionNum, renditionType, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub CreateRenditionContextAsync(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String, ByVal userState As Object)
        ' Same lazy, once-per-instance delegate binding as the other event-based operations.
        If (Me.CreateRenditionContextOperationCompleted Is Nothing) Then
            Me.CreateRenditionContextOperationCompleted = AddressOf Me.OnCreateRenditionContextOperationCompleted
        End If
        ' Completion is delivered through the captured synchronization context to
        ' OnCreateRenditionContextOperationCompleted.
        Me.InvokeAsync("CreateRenditionContext", New Object() {nodeID, versionNum, renditionType}, Me.CreateRenditionContextOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Wraps the string result into CreateRenditionContextCompletedEventArgs when a handler is
    ''' attached.
    ''' </summary>
    Private Sub OnCreateRenditionContextOperationCompleted(ByVal arg As Object)
        If (Not (Me.CreateRenditionContextCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CreateRenditionContextCompleted(Me, New CreateRenditionContextCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut)> _
     <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/DeleteRendition", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Sub DeleteRendition(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String)
        ' Nothing is read back. The call either completes or throws, and the results array
        ' returned by Invoke is discarded.
        Me.Invoke("DeleteRendition", New Object() {nodeID, versionNum, renditionType})
    End Sub
    
    '''<remarks/>
    Public Function BeginDeleteRendition(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Non-blocking start of DeleteRendition; the returned IAsyncResult must be passed to
        ' EndDeleteRendition.
        Return Me.BeginInvoke("DeleteRendition", New Object() {nodeID, versionNum, renditionType}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndDeleteRendition(ByVal asyncResult As System.IAsyncResult)
        ' EndInvoke is still required for an operation with no result, because it is where a fault
        ' raised during the asynchronous call is rethrown.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DeleteRenditionAsync(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String)
        ' Convenience overload with no caller state.
        Me.DeleteRenditionAsync(nodeID, versionNum, renditionType, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DeleteRenditionAsync(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String, ByVal userState As Object)
        If (Me.DeleteRenditionOperationCompleted Is Nothing) Then
            Me.DeleteRenditionOperationCompleted = AddressOf Me.OnDeleteRenditionOperationCompleted
        End If
        ' Queues the delete. Its outcome arrives only through DeleteRenditionCompleted.
        Me.InvokeAsync("DeleteRendition", New Object() {nodeID, versionNum, renditionType}, Me.DeleteRenditionOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion handler for a result-less operation.
    ''' </summary>
    Private Sub OnDeleteRenditionOperationCompleted(ByVal arg As Object)
        If (Not (Me.DeleteRenditionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' With no result to carry, the plain AsyncCompletedEventArgs is enough: it exposes
            ' only Error, Cancelled and UserState.
            RaiseEvent DeleteRenditionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut)> _
     <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetRenditionContents", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetRenditionContents(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String) As Attachment
        ' The reply is decoded into an Attachment. Its Contents property holds the rendition
        ' bytes, decoded from base64 into one in-memory array, so large renditions are held whole
        ' in memory.
        Dim results() As Object = Me.Invoke("GetRenditionContents", New Object() {nodeID, versionNum, renditionType})
        ' Element 0 is the Attachment, or Nothing if the response had none.
        Return CType(results(0),Attachment)
    End Function
    
    '''<remarks/>
    Public Function BeginGetRenditionContents(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Non-blocking start of GetRenditionContents; it must be finished with
        ' EndGetRenditionContents.
        Return Me.BeginInvoke("GetRenditionContents", New Object() {nodeID, versionNum, renditionType}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetRenditionContents(ByVal asyncResult As System.IAsyncResult) As Attachment
        ' Rethrows any error from the asynchronous call, then returns the decoded Attachment.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Attachment)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetRenditionContentsAsync(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String)
        ' Convenience overload with no caller state.
        Me.GetRenditionContentsAsync(nodeID, versionNum, renditionType, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetRenditionContentsAsync(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String, ByVal userState As Object)
        If (Me.GetRenditionContentsOperationCompleted Is Nothing) Then
            Me.GetRenditionContentsOperationCompleted = AddressOf Me.OnGetRenditionContentsOperationCompleted
        End If
        ' Completion is delivered to OnGetRenditionContentsOperationCompleted through the captured
        ' context.
        Me.InvokeAsync("GetRenditionContents", New Object() {nodeID, versionNum, renditionType}, Me.GetRenditionContentsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Wraps the Attachment result into GetRenditionContentsCompletedEventArgs when a handler is
    ''' attached.
    ''' </summary>
    Private Sub OnGetRenditionContentsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetRenditionContentsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetRenditionContentsCompleted(Me, New GetRenditionContentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut)> _
     <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/GetRenditionContentsContext", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetRenditionContentsContext(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String) As String
        ' Same arguments as GetRenditionContents, but the reply is a single string rather than an
        ' Attachment.
        Dim results() As Object = Me.Invoke("GetRenditionContentsContext", New Object() {nodeID, versionNum, renditionType})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetRenditionContentsContext(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Non-blocking start of GetRenditionContentsContext; it must be finished with
        ' EndGetRenditionContentsContext.
        Return Me.BeginInvoke("GetRenditionContentsContext", New Object() {nodeID, versionNum, renditionType}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetRenditionContentsContext(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any error from the asynchronous call, then returns element 0 as a string.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetRenditionContentsContextAsync(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String)
        ' Convenience overload with no caller state.
        Me.GetRenditionContentsContextAsync(nodeID, versionNum, renditionType, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetRenditionContentsContextAsync(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String, ByVal userState As Object)
        If (Me.GetRenditionContentsContextOperationCompleted Is Nothing) Then
            Me.GetRenditionContentsContextOperationCompleted = AddressOf Me.OnGetRenditionContentsContextOperationCompleted
        End If
        ' Completion is delivered to OnGetRenditionContentsContextOperationCompleted through the
        ' captured context.
        Me.InvokeAsync("GetRenditionContentsContext", New Object() {nodeID, versionNum, renditionType}, Me.GetRenditionContentsContextOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Wraps the string result into GetRenditionContentsContextCompletedEventArgs when a handler is
    ''' attached.
    ''' </summary>
    Private Sub OnGetRenditionContentsContextOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetRenditionContentsContextCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetRenditionContentsContextCompleted(Me, New GetRenditionContentsContextCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut)> _
     <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/UpdateNode", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Sub UpdateNode(ByVal node As Node)
        ' The whole Node object is serialized as the single child of the UpdateNode request
        ' element. No reply value is read.
        Me.Invoke("UpdateNode", New Object() {node})
    End Sub
    
    '''<remarks/>
    Public Function BeginUpdateNode(ByVal node As Node, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Non-blocking start of UpdateNode; it must be finished with EndUpdateNode so errors are
        ' observed.
        Return Me.BeginInvoke("UpdateNode", New Object() {node}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndUpdateNode(ByVal asyncResult As System.IAsyncResult)
        ' Rethrows any fault from the asynchronous update; there is no result to return.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UpdateNodeAsync(ByVal node As Node)
        ' Convenience overload with no caller state.
        Me.UpdateNodeAsync(node, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UpdateNodeAsync(ByVal node As Node, ByVal userState As Object)
        If (Me.UpdateNodeOperationCompleted Is Nothing) Then
            Me.UpdateNodeOperationCompleted = AddressOf Me.OnUpdateNodeOperationCompleted
        End If
        ' Queues the update. Its outcome arrives only through UpdateNodeCompleted.
        Me.InvokeAsync("UpdateNode", New Object() {node}, Me.UpdateNodeOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Result-less completion handler, like the one for DeleteRendition.
    ''' </summary>
    Private Sub OnUpdateNodeOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateNodeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Only error, cancellation and caller state are reported for this operation.
            RaiseEvent UpdateNodeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapHeaderAttribute("OTAuthenticationValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut)> _
     <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:DocMan.service.livelink.opentext.com/UpdateCategory", RequestNamespace:="urn:DocMan.service.livelink.opentext.com", ResponseNamespace:="urn:DocMan.service.livelink.opentext.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function UpdateCategory(ByVal categoryID As Integer, <System.Xml.Serialization.XmlElementAttribute("attributes", IsNullable:=true)> ByVal attributes() As Attribute) As AttributeGroupDefinition
        ' The XmlElement attribute on the attributes parameter makes the array travel as repeated
        ' attributes elements directly inside the request, with no enclosing array element.
        ' IsNullable means a Nothing entry is written as an element marked xsi:nil. The Begin and
        ' Async variants lack this attribute but pass the name UpdateCategory, so they are
        ' serialized with this method's settings.
        Dim results() As Object = Me.Invoke("UpdateCategory", New Object() {categoryID, attributes})
        ' The service replies with an AttributeGroupDefinition, read from element 0.
        Return CType(results(0),AttributeGroupDefinition)
    End Function
    
    '''<remarks/>
    Public Function BeginUpdateCategory(ByVal categoryID As Integer, ByVal attributes() As Attribute, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Non-blocking start of UpdateCategory. The array is serialized using the blocking
        ' method's element rules, not by attributes on this signature.
        Return Me.BeginInvoke("UpdateCategory", New Object() {categoryID, attributes}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndUpdateCategory(ByVal asyncResult As System.IAsyncResult) As AttributeGroupDefinition
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Rethrows any error from the asynchronous call, then returns the decoded
        ' AttributeGroupDefinition.
        Return CType(results(0),AttributeGroupDefinition)
    End Function
    
    '''<remarks/>
    Public Overloads Sub UpdateCategoryAsync(ByVal categoryID As Integer, ByVal attributes() As Attribute)
        ' Convenience overload with no caller state.
        Me.UpdateCategoryAsync(categoryID, attributes, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UpdateCategoryAsync(ByVal categoryID As Integer, ByVal attributes() As Attribute, ByVal userState As Object)
        If (Me.UpdateCategoryOperationCompleted Is Nothing) Then
            Me.UpdateCategoryOperationCompleted = AddressOf Me.OnUpdateCategoryOperationCompleted
        End If
        ' Completion is delivered to OnUpdateCategoryOperationCompleted through the captured
        ' context.
        Me.InvokeAsync("UpdateCategory", New Object() {categoryID, attributes}, Me.UpdateCategoryOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateCategoryOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateCategoryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the AttributeGroupDefinition result into UpdateCategoryCompletedEventArgs when
            ' a handler is attached.
            RaiseEvent UpdateCategoryCompleted(Me, New UpdateCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    Public Overloads Sub CancelAsync(ByVal userState As Object)
        ' Forwards to the base implementation, which cancels the pending InvokeAsync call
        ' registered under the same userState object. Only the event-based XxxAsync calls can be
        ' cancelled this way.
        MyBase.CancelAsync(userState)
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:api.ecm.opentext.com"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="urn:api.ecm.opentext.com", IsNullable:=false)>  _
Public Class OTAuthentication
    Inherits System.Web.Services.Protocols.SoapHeader
    
    ''' <summary>
    ''' Token carried as the AuthenticationToken element of the header, in a different XML namespace
    ''' from the service operations. Because the proxy binds the header InOut, the OTAuthentication
    ''' object on the proxy can be replaced by the one the service returns.
    ''' </summary>
    Private authenticationTokenField As String
    
    '''<remarks/>
    Public Property AuthenticationToken() As String
        Get
            Return Me.authenticationTokenField
        End Get
        Set
            Me.authenticationTokenField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:Core.service.livelink.opentext.com")>  _
Public Class Attachment
    
    ''' <summary>
    ''' Non-nullable Date fields are always serialized. An unset CreatedDate or ModifiedDate is
    ''' therefore sent as Date.MinValue rather than being left out.
    ''' </summary>
    Private createdDateField As Date
    
    Private fileNameField As String
    
    ''' <summary>
    ''' 64-bit size, so files larger than Integer's roughly 2 GB limit fit. Nothing here checks that
    ''' it matches the length of Contents.
    ''' </summary>
    Private fileSizeField As Long
    
    Private modifiedDateField As Date
    
    ''' <summary>
    ''' Raw file bytes, sent as base64 text. The XML is about a third larger than the file: for
    ''' example, 3,000 bytes become 4,000 characters.
    ''' </summary>
    Private contentsField() As Byte
    
    '''<remarks/>
    Public Property CreatedDate() As Date
        Get
            Return Me.createdDateField
        End Get
        Set
            Me.createdDateField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FileName() As String
        Get
            Return Me.fileNameField
        End Get
        Set
            Me.fileNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FileSize() As Long
        Get
            Return Me.fileSizeField
        End Get
        Set
            Me.fileSizeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ModifiedDate() As Date
        Get
            Return Me.modifiedDateField
        End Get
        Set
            Me.modifiedDateField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
    Public Property Contents() As Byte()
        Get
            ' IsNullable on this property means a Nothing array is written as an xsi:nil element
            ' rather than omitted.
            Return Me.contentsField
        End Get
        Set
            Me.contentsField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(BooleanObject)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PageHandle)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(DataValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PrimitiveValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(StringValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(BooleanValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IntegerValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RealValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(DateValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(TableValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RowValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ChunkedOperationContext)),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="ServiceDataObject", [Namespace]:="urn:Core.service.livelink.opentext.com")>  _
Public MustInherit Class ServiceDataObject1
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:Core.service.livelink.opentext.com")>  _
Public Class BooleanObject
    Inherits ServiceDataObject1
    
    ''' <summary>
    ''' A single Boolean. Being a non-nullable value type, it is always present in the XML.
    ''' </summary>
    Private valueField As Boolean
    
    '''<remarks/>
    Public Property Value() As Boolean
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:Core.service.livelink.opentext.com")>  _
Public Class PageHandle
    Inherits ServiceDataObject1
    
    ''' <summary>
    ''' FinalPage and PageSize are plain value types and are always written. The three Nullable(Of
    ''' Integer) fields may have no value, and their IsNullable attributes send that state as an
    ''' xsi:nil element instead of dropping the element.
    ''' </summary>
    Private finalPageField As Boolean
    
    ''' <summary>
    ''' Has no value until the paging metadata has been set.
    ''' </summary>
    Private numberOfPagesField As System.Nullable(Of Integer)
    
    Private pageHandleIDField As System.Nullable(Of Integer)
    
    Private pageNumberField As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' Plain Integer, so it defaults to 0 when not assigned and is sent as 0.
    ''' </summary>
    Private pageSizeField As Integer
    
    '''<remarks/>
    Public Property FinalPage() As Boolean
        Get
            Return Me.finalPageField
        End Get
        Set
            Me.finalPageField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property NumberOfPages() As System.Nullable(Of Integer)
        Get
            Return Me.numberOfPagesField
        End Get
        Set
            Me.numberOfPagesField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property PageHandleID() As System.Nullable(Of Integer)
        Get
            Return Me.pageHandleIDField
        End Get
        Set
            Me.pageHandleIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property PageNumber() As System.Nullable(Of Integer)
        Get
            Return Me.pageNumberField
        End Get
        Set
            Me.pageNumberField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PageSize() As Integer
        Get
            Return Me.pageSizeField
        End Get
        Set
            Me.pageSizeField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PrimitiveValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(StringValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(BooleanValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IntegerValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RealValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(DateValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(TableValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RowValue)),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:Core.service.livelink.opentext.com")>  _
Public Class DataValue
    Inherits ServiceDataObject1
    
    ''' <summary>
    ''' Key and Description are inherited by every value class below, including tables and rows.
    ''' Nothing here requires Key to be set or unique.
    ''' </summary>
    Private descriptionField As String
    
    Private keyField As String
    
    '''<remarks/>
    Public Property Description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(StringValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(BooleanValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IntegerValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RealValue)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(DateValue)),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:Core.service.livelink.opentext.com")>  _
Public Class PrimitiveValue
    Inherits DataValue
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:Core.service.livelink.opentext.com")>  _
Public Class StringValue
    Inherits PrimitiveValue
    
    ''' <summary>
    ''' XmlElement("Values") writes each string as its own Values element with no enclosing array
    ''' element. For example, {"a","b"} yields two sibling Values elements, and an empty array
    ''' yields none.
    ''' </summary>
    Private valuesField() As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Values")>  _
    Public Property Values() As String()
        Get
            Return Me.valuesField
        End Get
        Set
            Me.valuesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:Core.service.livelink.opentext.com")>  _
Public Class BooleanValue
    Inherits PrimitiveValue
    
    ''' <summary>
    ''' Nullable items with IsNullable keep their position. {True, Nothing, False} is written as
    ''' three Values elements with the middle one marked xsi:nil, so item order survives a round
    ''' trip.
    ''' </summary>
    Private valuesField() As System.Nullable(Of Boolean)
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Values", IsNullable:=true)>  _
    Public Property Values() As System.Nullable(Of Boolean)()
        Get
            Return Me.valuesField
        End Get
        Set
            Me.valuesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:Core.service.livelink.opentext.com")>  _
Public Class IntegerValue
    Inherits PrimitiveValue
    
    ''' <summary>
    ''' Same flattened, position-preserving layout as BooleanValue, for Integer items; a missing
    ''' item becomes an xsi:nil Values element.
    ''' </summary>
    Private valuesField() As System.Nullable(Of Integer)
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Values", IsNullable:=true)>  _
    Public Property Values() As System.Nullable(Of Integer)()
        Get
            Return Me.valuesField
        End Get
        Set
            Me.valuesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:Core.service.livelink.opentext.com")>  _
Public Class RealValue
    Inherits PrimitiveValue
    
    ''' <summary>
    ''' Same layout for Double items; a missing item becomes an xsi:nil Values element.
    ''' </summary>
    Private valuesField() As System.Nullable(Of Double)
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Values", IsNullable:=true)>  _
    Public Property Values() As System.Nullable(Of Double)()
        Get
            Return Me.valuesField
        End Get
        Set
            Me.valuesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:Core.service.livelink.opentext.com")>  _
Public Class DateValue
    Inherits PrimitiveValue
    
    ''' <summary>
    ''' Same layout for Date items; a missing item becomes an xsi:nil Values element.
    ''' </summary>
    Private valuesField() As System.Nullable(Of Date)
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Values", IsNullable:=true)>  _
    Public Property Values() As System.Nullable(Of Date)()
        Get
            Return Me.valuesField
        End Get
        Set
            Me.valuesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:Core.service.livelink.opentext.com")>  _
Public Class TableValue
    Inherits DataValue
    
    ''' <summary>
    ''' A table is a flat sequence of RowValue objects, each written as a Values element directly
    ''' inside the table element.
    ''' </summary>
    Private valuesField() As RowValue
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Values")>  _
    Public Property Values() As RowValue()
        Get
            Return Me.valuesField
        End Get
        Set
            Me.valuesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:Core.service.livelink.opentext.com")>  _
Public Class RowValue
    Inherits DataValue
    
    ''' <summary>
    ''' Cells are typed as the base DataValue, so each one is written with an xsi:type naming its
    ''' concrete class, which DataValue's XmlInclude list makes known to the serializer. Because
    ''' TableValue is itself a DataValue, a cell may hold a nested table. For example, a row with a
    ''' StringValue cell and an IntegerValue cell produces two Values elements tagged with those two
    ''' types.
    ''' </summary>
    Private valuesField() As DataValue
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Values")>  _
    Public Property Values() As DataValue()
        Get
            Return Me.valuesField
        End Get
        Set
            Me.valuesField = value
        End Set
    End Property
End Class

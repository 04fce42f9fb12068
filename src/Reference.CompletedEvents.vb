Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetRenditionContentsContextCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the raw reply values of the call. Only element 0 is read, and Result reads it.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' This is Friend, so only code in this assembly can build these args. The results array
    ''' may be any length, but Result needs at least one element once the call has succeeded.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The exception and cancelled flag go to the base class first, because
        ' RaiseExceptionIfNecessary checks them there. They are also exposed to handlers as
        ' Error and Cancelled, and userState is passed back as UserState so a handler can tell
        ' concurrent calls apart.
        MyBase.New(exception, cancelled, userState)
        ' The array reference is stored as passed, not copied. If the caller changes that
        ' array later, the change shows up through Result.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' This check must stay ahead of the index. If the call failed, it throws a
            ' TargetInvocationException that wraps Error. If the call was cancelled, it throws
            ' an InvalidOperationException. So a handler never reads a value from a call that
            ' did not complete. A handler that wants to avoid the throw should check Error and
            ' Cancelled before touching Result.
            Me.RaiseExceptionIfNecessary
            ' Element 0 is the operation's return value. A Nothing element comes back as
            ' Nothing rather than failing. If the array is empty, reading it throws an
            ' IndexOutOfRangeException here.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class UpdateCategoryCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the raw reply values of the call. Only element 0 is read, and Result reads it.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' This is Friend, so only code in this assembly can build these args. Result expects
    ''' element 0 to hold an AttributeGroupDefinition or Nothing once the call has succeeded.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The exception and cancelled flag go to the base class first, because
        ' RaiseExceptionIfNecessary checks them there. They are also exposed as Error and
        ' Cancelled, and userState comes back as UserState.
        MyBase.New(exception, cancelled, userState)
        ' The array reference is stored as passed, not copied. If the caller changes that
        ' array later, the change shows up through Result.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As AttributeGroupDefinition
        Get
            ' This check must stay ahead of the cast. A failed call throws a
            ' TargetInvocationException that wraps Error, and a cancelled call throws an
            ' InvalidOperationException. Either way, no partial result is ever handed out.
            Me.RaiseExceptionIfNecessary
            ' This is a plain reference cast. Nothing stays Nothing, and any other type in
            ' element 0 throws an InvalidCastException. An empty array throws an
            ' IndexOutOfRangeException before the cast is reached.
            Return CType(Me.results(0),AttributeGroupDefinition)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub AddMajorVersionCompletedEventHandler(ByVal sender As Object, ByVal e As AddMajorVersionCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub AddMajorVersionContextCompletedEventHandler(ByVal sender As Object, ByVal e As AddMajorVersionContextCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub AddNodeRightCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub AddVersionCompletedEventHandler(ByVal sender As Object, ByVal e As AddVersionCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub AddVersionContextCompletedEventHandler(ByVal sender As Object, ByVal e As AddVersionContextCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Enum AttributeSourceType
    
    '''<remarks/>
    DESTINATION
    
    '''<remarks/>
    MERGE
    
    '''<remarks/>
    ORIGINAL
End Enum

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub CopyNodeCompletedEventHandler(ByVal sender As Object, ByVal e As CopyNodeCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub CreateCategoryCompletedEventHandler(ByVal sender As Object, ByVal e As CreateCategoryCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub CreateDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As CreateDocumentCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub CreateDocumentContextCompletedEventHandler(ByVal sender As Object, ByVal e As CreateDocumentContextCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub CreateFolderCompletedEventHandler(ByVal sender As Object, ByVal e As CreateFolderCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub CreateNodeAndVersionCompletedEventHandler(ByVal sender As Object, ByVal e As CreateNodeAndVersionCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub CreateNodeAndVersionContextCompletedEventHandler(ByVal sender As Object, ByVal e As CreateNodeAndVersionContextCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub CreateNodeCompletedEventHandler(ByVal sender As Object, ByVal e As CreateNodeCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub CreateReleaseCompletedEventHandler(ByVal sender As Object, ByVal e As CreateReleaseCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub CreateRenditionCompletedEventHandler(ByVal sender As Object, ByVal e As CreateRenditionCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub CreateRenditionContextCompletedEventHandler(ByVal sender As Object, ByVal e As CreateRenditionContextCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub CreateShortcutCompletedEventHandler(ByVal sender As Object, ByVal e As CreateShortcutCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub CreateURLCompletedEventHandler(ByVal sender As Object, ByVal e As CreateURLCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub DeleteNodeCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub DeleteReleaseCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub DeleteRenditionCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub DeleteVersionCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetAllMultilingualMetadataCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllMultilingualMetadataCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetAttributeGroupDefinitionCompletedEventHandler(ByVal sender As Object, ByVal e As GetAttributeGroupDefinitionCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetAttributeGroupTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As GetAttributeGroupTemplateCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetCategoryDefinitionCompletedEventHandler(ByVal sender As Object, ByVal e As GetCategoryDefinitionCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetCategoryDefinitionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCategoryDefinitionsCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetCategoryTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As GetCategoryTemplateCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetMultilingualMetadataCompletedEventHandler(ByVal sender As Object, ByVal e As GetMultilingualMetadataCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetNodeAuditRecordsCompletedEventHandler(ByVal sender As Object, ByVal e As GetNodeAuditRecordsCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetNodeByGUIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetNodeByGUIDCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetNodeByNameCompletedEventHandler(ByVal sender As Object, ByVal e As GetNodeByNameCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetNodeByNicknameCompletedEventHandler(ByVal sender As Object, ByVal e As GetNodeByNicknameCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetNodeByPathCompletedEventHandler(ByVal sender As Object, ByVal e As GetNodeByPathCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetNodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetNodeCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetNodeGUIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetNodeGUIDCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetNodeRightsCompletedEventHandler(ByVal sender As Object, ByVal e As GetNodeRightsCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetNodeTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As GetNodeTemplateCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetNodeTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetNodeTypesCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetNodesByNicknameCompletedEventHandler(ByVal sender As Object, ByVal e As GetNodesByNicknameCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetNodesCompletedEventHandler(ByVal sender As Object, ByVal e As GetNodesCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetNodesInContainerCompletedEventHandler(ByVal sender As Object, ByVal e As GetNodesInContainerCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetPagedNodeAuditDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetPagedNodeAuditDataCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetReleaseCompletedEventHandler(ByVal sender As Object, ByVal e As GetReleaseCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetRenditionContentsCompletedEventHandler(ByVal sender As Object, ByVal e As GetRenditionContentsCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetRenditionContentsContextCompletedEventHandler(ByVal sender As Object, ByVal e As GetRenditionContentsContextCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetRootNodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetRootNodeCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetVersionByGUIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionByGUIDCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetVersionContentsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionContentsCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetVersionContentsContextCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionContentsContextCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub GetVersionGUIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionGUIDCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub ListNodesByPageCompletedEventHandler(ByVal sender As Object, ByVal e As ListNodesByPageCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub ListNodesCompletedEventHandler(ByVal sender As Object, ByVal e As ListNodesCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub ListReferencesCompletedEventHandler(ByVal sender As Object, ByVal e As ListReferencesCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub ListReleasesCompletedEventHandler(ByVal sender As Object, ByVal e As ListReleasesCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub ListRenditionsCompletedEventHandler(ByVal sender As Object, ByVal e As ListRenditionsCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub LockReleaseCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub LockVersionCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub MoveNodeCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub PromoteVersionCompletedEventHandler(ByVal sender As Object, ByVal e As PromoteVersionCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub PurgeVersionsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub RearrangeNodesCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub RemoveNodeRightCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub RenameNodeCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub RepositionNodeCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub ReserveNodeCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Enum RightOperation
    
    '''<remarks/>
    Add
    
    '''<remarks/>
    Delete
    
    '''<remarks/>
    Replace
End Enum

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Enum RightPropagation
    
    '''<remarks/>
    ChildrenOnly
    
    '''<remarks/>
    TargetAndChildren
    
    '''<remarks/>
    TargetOnly
End Enum

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub SetNodeRightsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub UnlockReleaseCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub UnlockVersionCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub UnreserveNodeCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub UpdateCategoryCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCategoryCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub UpdateMultilingualMetadataCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub UpdateNodeCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub UpdateNodeRightCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub UpdateNodeRightsCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateNodeRightsCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub UpdateNodeRightsContextCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateNodeRightsContextCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub UpdateVersionCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub UpgradeCategoryItemsCompletedEventHandler(ByVal sender As Object, ByVal e As UpgradeCategoryItemsCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub UpgradeCategoryItemsContextCompletedEventHandler(ByVal sender As Object, ByVal e As UpgradeCategoryItemsContextCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class AddMajorVersionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for AddMajorVersion. Result reads only element 0, so any further elements
    ''' are kept but never exposed by this class.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The exception and cancelled flags decide whether Result throws. The results array is only
    ''' read when both say the call succeeded, so a failed call may pass Nothing here and nothing
    ''' breaks until Result is read.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Visual Basic requires the base constructor call to be the first statement. The flags are
        ' therefore fixed before the array is stored, and the base class offers no way to change
        ' them afterwards.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Version
        Get
            ' If Error is set and Cancelled is also True, the Error check wins. The handler then
            ' gets a TargetInvocationException, and the original exception is its InnerException.
            Me.RaiseExceptionIfNecessary
            ' This is a reference cast. An object of a type derived from Version comes back typed
            ' as Version, and an object of any unrelated type in element 0 raises
            ' InvalidCastException.
            Return CType(Me.results(0),Version)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class AddMajorVersionContextCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for AddMajorVersionContext. Result converts element 0 to a String.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' userState may be Nothing. It is passed on unchanged and is never inspected or compared here.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Only this constructor assigns the field within the class, so Result works on the array
        ' given at construction.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' The check runs on every read of Result, not once. Each access after a failed call
            ' throws again.
            Me.RaiseExceptionIfNecessary
            ' This is not a plain reference cast like the class results. CType from Object to
            ' String goes through the Visual Basic string conversion. A String element is returned
            ' as is, an Integer 42 becomes "42", Nothing stays Nothing, and an element with no
            ' string conversion throws InvalidCastException.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class AddVersionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for AddVersion. Element 0 is the only slot Result uses.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Code outside this assembly can read these args in a handler but cannot construct them.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' If the call succeeded but results is Nothing, the check passes and the index then fails
        ' with NullReferenceException.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Version
        Get
            ' The class carries DebuggerStepThrough, so stepping into Result does not stop inside
            ' this getter. Break in the handler instead.
            Me.RaiseExceptionIfNecessary
            ' Every read returns the same object reference held in element 0. A change a handler
            ' makes to the returned Version is seen by later reads, and by any other handler
            ' attached to the same event, because they all receive this one args object.
            Return CType(Me.results(0),Version)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class AddVersionContextCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for AddVersionContext. Result converts element 0 to a String.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The three trailing parameters reach the base class unchanged. This constructor validates
    ''' none of them.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' A zero-length array is accepted here. The problem only shows up later, when Result is
        ' read after a successful call.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' An InvalidOperationException from here means Cancelled was True and Error was
            ' Nothing.
            Me.RaiseExceptionIfNecessary
            ' The string conversion turns a Boolean True into "True" instead of failing. A reply
            ' of an unexpected scalar type can therefore pass through this getter unnoticed.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CopyNodeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for CopyNode. Result exposes element 0 as a Node.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Result reads the array only when exception is Nothing and cancelled is False. Any other
    ''' combination makes Result throw before indexing.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Kept by reference. The args object and whoever built the array both hold the same
        ' instance.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node
        Get
            ' Reading Error and Cancelled directly never throws. That is the way to inspect a
            ' failed CopyNode without a Try block around Result.
            Me.RaiseExceptionIfNecessary
            ' A Nothing element yields a Nothing Node. A handler cannot tell that apart from a
            ' reply that carried no node, so it should check before dereferencing.
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CreateCategoryCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for CreateCategory, with the Node result in element 0.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The cancelled flag is stored by the base class and surfaces as Cancelled. When it is True,
    ''' Result refuses to return a value.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Stored as given. No length or content check happens at construction time.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node
        Get
            ' Handlers that catch the TargetInvocationException thrown here should look at
            ' InnerException for the service-side failure.
            Me.RaiseExceptionIfNecessary
            ' An instance of a Node subclass passes the cast and keeps its runtime type, even
            ' though the property is typed Node.
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CreateDocumentCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for CreateDocument. Result reads element 0 as a Node.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The parameter order is results, exception, cancelled, userState. Swapping exception and
    ''' userState would not compile, because exception is typed System.Exception.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' After this assignment the instance holds no other state of its own. Everything else
        ' lives in the base class.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node
        Get
            ' With Error set, this line throws before the array is touched. A results value of
            ' Nothing from a failed call is never indexed.
            Me.RaiseExceptionIfNecessary
            ' A non-Node object in element 0, for example a String, fails here with
            ' InvalidCastException rather than being converted.
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CreateDocumentContextCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for CreateDocumentContext. The single useful value is element 0, read as a
    ''' String.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' When both exception and cancelled are set, Result reports the exception, not the
    ''' cancellation.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The array keeps its length, so the position of the return value is fixed at index 0.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' Result has no cached value. The check and the conversion are redone on each read.
            Me.RaiseExceptionIfNecessary
            ' A String element is returned as the same instance, and Nothing stays Nothing. Other
            ' convertible values such as numbers come back as their text, for example 7 becomes
            ' "7".
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CreateFolderCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for CreateFolder. Result reads element 0 as a Node.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend scope keeps creation inside this assembly. Handlers elsewhere only consume the
    ''' object.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' If the caller later writes a different Node into element 0 of this array, subsequent
        ' reads of Result return that Node.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node
        Get
            ' An exception thrown here propagates out of the event handler that reads Result.
            Me.RaiseExceptionIfNecessary
            ' The returned Node is not copied, so every caller reading Result shares one instance.
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CreateNodeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for CreateNode, with the Node in element 0.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Nothing here distinguishes a successful empty reply from a failed one. That distinction
    ''' rests entirely on the exception and cancelled arguments.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Holding the array instead of element 0 defers the index. An empty array is only
        ' discovered when Result is read.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node
        Get
            ' Error takes precedence here. A cancelled call that also recorded an exception throws
            ' TargetInvocationException, not InvalidOperationException.
            Me.RaiseExceptionIfNecessary
            ' The cast only checks the runtime type. The contents of the Node are not validated.
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CreateNodeAndVersionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for CreateNodeAndVersion. Result exposes element 0 as a Node.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The constructor does nothing beyond passing the flags to the base class and storing the
    ''' array.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Nothing prevents results from being Nothing. On a successful call that leads to
        ' NullReferenceException inside Result.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node
        Get
            ' Because this line may throw, handlers that only want the outcome can test Error Is
            ' Nothing And Not Cancelled before touching Result.
            Me.RaiseExceptionIfNecessary
            ' Element 0 must be a Node or a subclass of Node. An array of Nodes in that slot would
            ' fail the cast.
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CreateNodeAndVersionContextCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for CreateNodeAndVersionContext, with the return value converted to a
    ''' String.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' userState is handed back untouched as UserState. It is the only way a handler can match this
    ''' result to the call that started it.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Only the reference is stored. Later reads of Result see whatever the array holds at that
        ' moment.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' A cancelled call throws InvalidOperationException here, even if the array already
            ' holds a value.
            Me.RaiseExceptionIfNecessary
            ' The string conversion accepts values that a reference cast would reject. A Double
            ' element, for example, comes back as its text instead of failing.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CreateReleaseCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for CreateRelease. Result reads element 0 as a CompoundDocRelease.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Like the other args classes here, this one has one Friend constructor and exposes results
    ''' only through Result.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The array is kept as passed. No defensive copy is taken.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As CompoundDocRelease
        Get
            ' The exception surfaced here is the one passed to the constructor, wrapped. It is not
            ' re-created or altered.
            Me.RaiseExceptionIfNecessary
            ' Reference cast. A CompoundDocRelease, or an instance of a type derived from it,
            ' passes, and any other object type throws InvalidCastException.
            Return CType(Me.results(0),CompoundDocRelease)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CreateRenditionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for CreateRendition. The result in element 0 is a Version.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Both flags are read-only on the base class, so the success or failure of this call cannot
    ''' change after construction.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' This single field is the only state this class adds to AsyncCompletedEventArgs.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Version
        Get
            ' Stepping in with the debugger skips this getter because of DebuggerStepThrough on
            ' the class. Exceptions still surface at the handler's read.
            Me.RaiseExceptionIfNecessary
            ' The Version instance in element 0 is returned as is. The cast neither copies it nor
            ' checks its fields.
            Return CType(Me.results(0),Version)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CreateRenditionContextCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for CreateRenditionContext. Result converts element 0 to a String.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The exception argument can be any System.Exception. It reaches the handler wrapped, not
    ''' rethrown as is.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' An array whose element 0 is Nothing is legal here, and Result then returns Nothing.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' After a failed call, this line throws on every read. Handlers should read Result
            ' once or check Error first.
            Me.RaiseExceptionIfNecessary
            ' A String element is returned unchanged. A value of a type that cannot convert to
            ' text, such as a custom class instance, throws InvalidCastException here.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CreateURLCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for CreateURL. Result reads element 0 as a Node.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Constructed with Friend access. Its inputs are not checked against each other, so a
    ''' non-Nothing exception together with a full results array is accepted.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' When an exception is present, the stored array is never read by Result.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node
        Get
            ' On failure the handler gets TargetInvocationException, whose InnerException is the
            ' exception passed in.
            Me.RaiseExceptionIfNecessary
            ' The result is typed Node. A handler needing a more specific type must cast again and
            ' handle the InvalidCastException that cast can raise.
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetAttributeGroupDefinitionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetAttributeGroupDefinition, with the definition in element 0.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The base constructor runs before results is assigned. Error, Cancelled and UserState are
    ''' valid even if the array is never used.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Stored by reference. Two args objects built from one array would expose the same
        ' definition.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As AttributeGroupDefinition
        Get
            ' The base check reads only Error and Cancelled. It never inspects the results array,
            ' so an empty array is not caught here.
            Me.RaiseExceptionIfNecessary
            ' A Nothing element returns Nothing. Any object that is not an
            ' AttributeGroupDefinition or derived from it fails with InvalidCastException.
            Return CType(Me.results(0),AttributeGroupDefinition)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetAttributeGroupTemplateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetAttributeGroupTemplate. Result reads element 0 as an AttributeGroup.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Every parameter is stored or forwarded as given. None has a default, so callers must supply
    ''' all four.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Element 0 is the only slot read. A longer array is accepted and its extra entries stay
        ' unread.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As AttributeGroup
        Get
            ' A successful call passes this check silently, and control moves on to the index.
            Me.RaiseExceptionIfNecessary
            ' The result type here is AttributeGroup, not AttributeGroupDefinition. The cast fails
            ' for an element of the other type unless one derives from the other.
            Return CType(Me.results(0),AttributeGroup)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetCategoryDefinitionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetCategoryDefinition, with an AttributeGroupDefinition in element 0.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The same four-argument shape as every other results-carrying args class here. The only
    ''' differences are the class name and the type Result returns.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Assigned once. Result reads this field on every call.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As AttributeGroupDefinition
        Get
            ' InvalidOperationException here means the call was cancelled and no exception was
            ' recorded.
            Me.RaiseExceptionIfNecessary
            ' This returns the same type as GetAttributeGroupDefinition's result. A Nothing
            ' element gives a Nothing definition, which handlers must check before use.
            Return CType(Me.results(0),AttributeGroupDefinition)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetCategoryDefinitionsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetCategoryDefinitions. Element 0 holds an array of definitions, not a
    ''' single one.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The results parameter is an Object array whose first element is itself expected to be an
    ''' array.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Only the outer array is stored. The inner definitions array in element 0 is reached
        ' through it when Result is read.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As AttributeGroupDefinition()
        Get
            ' The check comes first, so a failed call never exposes a partial array.
            Me.RaiseExceptionIfNecessary
            ' This is an array reference cast with no element conversion. An
            ' AttributeGroupDefinition() passes, and so does an array of a derived element type.
            ' An Object() holding definitions throws InvalidCastException. An empty array comes
            ' back as an empty array, which is distinct from Nothing.
            Return CType(Me.results(0),AttributeGroupDefinition())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetCategoryTemplateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetCategoryTemplate. Result reads element 0 as an AttributeGroup.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The constructor takes the reply as a whole array. Result alone decides which element
    ''' matters.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' No copy is taken. A later write into this array changes what Result returns.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As AttributeGroup
        Get
            ' An exception thrown by this check leaves the args object unchanged, so a handler may
            ' still read Error afterwards.
            Me.RaiseExceptionIfNecessary
            ' The cast fails for any object that is not an AttributeGroup or derived from it.
            Return CType(Me.results(0),AttributeGroup)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetNodeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetNode, with the Node in element 0.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' A Nothing results array with a non-Nothing exception is a valid combination. Result throws
    ''' before it would index.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Stored as passed. Result depends on element 0 existing once the call has succeeded.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node
        Get
            ' Handlers can avoid this throw by checking Error and Cancelled first. Result itself
            ' offers no non-throwing variant.
            Me.RaiseExceptionIfNecessary
            ' The Node comes back as a reference to the object in the array. Every read returns
            ' that same instance.
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetNodeAuditRecordsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetNodeAuditRecords. Element 0 holds an array of audit records.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The constructor does not look inside results, so an element 0 of the wrong type is only
    ''' detected by Result.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The outer array is kept. The records array inside it is shared, not copied.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As NodeAuditRecord()
        Get
            ' Error wins over Cancelled, so a call that failed and was also marked cancelled
            ' reports the failure.
            Me.RaiseExceptionIfNecessary
            ' An array reference cast. If element 0 is an array of a type derived from
            ' NodeAuditRecord, it is returned as NodeAuditRecord(). Storing a plain
            ' NodeAuditRecord into it then throws ArrayTypeMismatchException. A handler that
            ' writes into the returned array changes it for every other reader.
            Return CType(Me.results(0),NodeAuditRecord())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetNodeByNameCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetNodeByName. Result reads element 0 as a Node.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' userState lets concurrent lookups be told apart. This class neither uses it nor requires it
    ''' to be unique.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Only the reference is stored, so the constructor costs nothing regardless of reply size.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node
        Get
            ' A cancelled lookup surfaces here as InvalidOperationException, not as a Nothing
            ' result.
            Me.RaiseExceptionIfNecessary
            ' A reply with Nothing in element 0 returns Nothing rather than throwing. A handler
            ' must check for it before dereferencing the node.
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetNodeByNicknameCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetNodeByNickname, with the Node in element 0.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The flags passed here are the only inputs Result checks before indexing.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Kept by reference, so this args object sees any later change made to the same array.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node
        Get
            ' The thrown TargetInvocationException carries the original exception as its
            ' InnerException. Catching only the inner type would miss it.
            Me.RaiseExceptionIfNecessary
            ' An object of any type other than Node, or a subclass of Node, throws
            ' InvalidCastException at this cast.
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetNodeByPathCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetNodeByPath. Result exposes element 0 as a Node.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend access keeps construction in this assembly. Handlers receive instances but do not
    ''' build them.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The array may carry more than one element. Only index 0 is ever read.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node
        Get
            ' This check ensures a path lookup that failed or was cancelled never yields a node.
            Me.RaiseExceptionIfNecessary
            ' The returned Node is the instance in the array, and no conversion happens. A Nothing
            ' element gives Nothing.
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetNodeTemplateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetNodeTemplate, with the template in element 0 typed as Node.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The three base arguments fix Error, Cancelled and UserState for the lifetime of this object.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' No other field is set. The class state is just this array plus the base class flags.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node
        Get
            ' Reading Result inside a handler that did not check Error first can throw out of the
            ' handler.
            Me.RaiseExceptionIfNecessary
            ' The template comes back as a Node. Its runtime type, which may be a Node subclass,
            ' is preserved.
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetNodeTypesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetNodeTypes. Element 0 holds a String array.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The constructor accepts any Object array. A wrong element type is only found when Result
    ''' casts.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The outer array is stored. The inner String() in element 0 is shared with the
        ' constructor's caller.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String()
        Get
            ' The check guards the cast as well as the index, so a failed call never reaches
            ' either.
            Me.RaiseExceptionIfNecessary
            ' The String() cast is an array reference cast, not the element-by-element string
            ' conversion used for a single String. An Object() holding strings, for example {"a"},
            ' throws InvalidCastException. A real String() is returned as the same instance, and
            ' an empty one stays empty.
            Return CType(Me.results(0),String())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetNodesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetNodes. Element 0 holds a Node array.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Nothing in the constructor ties the number of returned nodes to anything. The array length
    ''' is whatever the reply carried.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Stored by reference. The Node() inside is not copied either.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node()
        Get
            ' With Error set, this throws before the cast, so a failed call never returns an empty
            ' Node().
            Me.RaiseExceptionIfNecessary
            ' An empty Node() and Nothing are different results. A handler looping over the array
            ' must check for Nothing first. A Node() element passes the cast, but an Object()
            ' holding nodes does not.
            Return CType(Me.results(0),Node())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetNodesByNicknameCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetNodesByNickname. Element 0 holds a Node array.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The constructor's parameters match every other args class here, so building one requires the
    ''' full reply array.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The array reference is shared. Element 0's Node() is the same instance on every read of
        ' Result.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node()
        Get
            ' This throws for a failed or cancelled call even when element 0 happens to hold an
            ' array.
            Me.RaiseExceptionIfNecessary
            ' Array covariance applies. A SubNode() in element 0 is returned as Node(), and
            ' storing a plain Node into it throws ArrayTypeMismatchException.
            Return CType(Me.results(0),Node())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetPagedNodeAuditDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetPagedNodeAuditData. Result reads element 0 as a PagedNodeAuditData.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' No paging state is tracked here. The constructor only keeps the reply and the base flags.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Kept as passed. Element 0 is cast on each read, not at construction.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As PagedNodeAuditData
        Get
            ' A cancelled page request throws InvalidOperationException here rather than returning
            ' an empty page.
            Me.RaiseExceptionIfNecessary
            ' A reference cast. A Nothing element gives Nothing, and an element of another type
            ' throws InvalidCastException.
            Return CType(Me.results(0),PagedNodeAuditData)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetReleaseCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetRelease. Result reads element 0 as a CompoundDocRelease.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The constructor trusts its inputs. A Nothing results array with a successful outcome is only
    ''' caught when Result is read.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Only the reference is kept. Changing element 0 afterwards changes the release returned.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As CompoundDocRelease
        Get
            ' Error is checked before Cancelled, so a call that both failed and was cancelled
            ' reports the exception.
            Me.RaiseExceptionIfNecessary
            ' The release returned is the same CompoundDocRelease instance on every read. It is
            ' not copied.
            Return CType(Me.results(0),CompoundDocRelease)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetRenditionContentsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetRenditionContents. Element 0 holds the Attachment.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' All four arguments are stored or forwarded without inspection.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The Attachment object itself stays inside the array until Result is read.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Attachment
        Get
            ' For a failed call this throws and the attachment is never returned, even if the
            ' array holds one.
            Me.RaiseExceptionIfNecessary
            ' Reference cast to Attachment. Element 0 must be an Attachment, a subclass of it, or
            ' Nothing. Any other object throws InvalidCastException.
            Return CType(Me.results(0),Attachment)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetRootNodeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetRootNode, with the Node in element 0.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' As in every results-carrying args class here, construction is Friend and the only public
    ''' output is Result plus the inherited members.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The field is Private with no other accessor, so Result is the only way to reach the
        ' array.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node
        Get
            ' Every read of Result repeats this check. A handler that reads Result in a loop pays
            ' the throw each time after a failure.
            Me.RaiseExceptionIfNecessary
            ' Nothing in element 0 comes back as a Nothing Node without an error.
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetVersionContentsContextCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for GetVersionContentsContext. Result converts element 0 to a String.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Success is defined entirely by exception being Nothing and cancelled being False. The
    ''' results array plays no part in that decision.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Stored by reference. An empty array is accepted and only fails when Result indexes it.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            ' This check runs before any conversion, so no string is ever produced for a cancelled
            ' call.
            Me.RaiseExceptionIfNecessary
            ' The Visual Basic string conversion applies here. A String element is returned
            ' unchanged, Nothing stays Nothing, and a Long 10 would become "10".
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ListNodesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for ListNodes. Element 0 holds a Node array.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' There is no filtering or sorting at construction. The list is exposed exactly as the array
    ''' holds it.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The Node() in element 0 is shared by reference with the constructor's caller and with
        ' every reader of Result.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node()
        Get
            ' The check prevents a failed listing from reaching the cast.
            Me.RaiseExceptionIfNecessary
            ' Reference cast to Node(). An empty list comes back as a zero-length array, a missing
            ' one as Nothing, and an Object() of nodes throws InvalidCastException.
            Return CType(Me.results(0),Node())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ListNodesByPageCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for ListNodesByPage. Result reads element 0 as a NodePageResult.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The constructor keeps no page number or size. Only the reply and the base flags are stored.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Kept as passed. Result casts element 0 on each read.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As NodePageResult
        Get
            ' A cancelled page request surfaces here as InvalidOperationException.
            Me.RaiseExceptionIfNecessary
            ' The NodePageResult instance in element 0 is returned directly. Any other type throws
            ' InvalidCastException.
            Return CType(Me.results(0),NodePageResult)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ListReferencesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for ListReferences. Element 0 holds a Node array.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The four parameters are forwarded or stored as is. No argument is checked.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The array is not copied, so Result reflects its current contents.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Node()
        Get
            ' On failure this throws TargetInvocationException, whose InnerException holds the
            ' recorded exception.
            Me.RaiseExceptionIfNecessary
            ' The Node() is returned as the same instance on every read. A handler that sorts or
            ' edits it affects every later reader.
            Return CType(Me.results(0),Node())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ListReleasesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for ListReleases. Element 0 holds a CompoundDocRelease array.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend construction. The releases array arrives inside results and is not examined here.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Stored by reference. The inner CompoundDocRelease() is shared as well.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As CompoundDocRelease()
        Get
            ' A cancelled listing throws InvalidOperationException here, not an empty array.
            Me.RaiseExceptionIfNecessary
            ' An array reference cast. A CompoundDocRelease() passes, and so does an array of a
            ' derived element type, while an Object() of releases throws InvalidCastException.
            ' Nothing and a zero-length array both pass unchanged.
            Return CType(Me.results(0),CompoundDocRelease())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ListRenditionsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for ListRenditions. Element 0 holds a Version array.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The constructor only forwards the flags and keeps the array.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The Version() in element 0 stays shared between the array's owner and this object.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Version()
        Get
            ' Reading Result after a failure throws every time. Check Error and Cancelled first to
            ' branch without catching.
            Me.RaiseExceptionIfNecessary
            ' Reference cast to Version(), with no element-by-element conversion. An array typed
            ' Object() fails with InvalidCastException even if every item is a Version.
            Return CType(Me.results(0),Version())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class PromoteVersionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for PromoteVersion. Result reads element 0 as a Version.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The base class records the outcome, and Result relies entirely on it to decide whether to
    ''' read the array.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Kept by reference. No copy of the promoted Version is taken here.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Version
        Get
            ' Error takes precedence over Cancelled in this check.
            Me.RaiseExceptionIfNecessary
            ' Returns the Version in element 0 as the same instance. Nothing stays Nothing, and
            ' any unrelated type throws InvalidCastException.
            Return CType(Me.results(0),Version)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class UpgradeCategoryItemsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for UpgradeCategoryItems. Result reads element 0 as a
    ''' CategoryItemsUpgradeInfo.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Every argument is accepted without checks. Inconsistent inputs only show up when Result is
    ''' read.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The array is stored as given and read only by Result.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As CategoryItemsUpgradeInfo
        Get
            ' A failed upgrade call throws here, so its info object is never handed to the
            ' handler.
            Me.RaiseExceptionIfNecessary
            ' Reference cast to CategoryItemsUpgradeInfo. A Nothing element gives Nothing, and any
            ' other type throws InvalidCastException.
            Return CType(Me.results(0),CategoryItemsUpgradeInfo)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class UpgradeCategoryItemsContextCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The reply values for UpgradeCategoryItemsContext. Element 0 holds a ChunkedOperationContext.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The same Friend constructor shape as the rest. Nothing here links this context to any
    ''' earlier call.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Stored by reference. The context object in element 0 is shared, not copied.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As ChunkedOperationContext
        Get
            ' A cancelled call throws InvalidOperationException here, so no context is returned
            ' for it.
            Me.RaiseExceptionIfNecessary
            ' The ChunkedOperationContext in element 0 comes back as the same instance on every
            ' read. Any other object type throws InvalidCastException.
            Return CType(Me.results(0),ChunkedOperationContext)
        End Get
    End Property
End Class

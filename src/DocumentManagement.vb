' Holds the client-side state of a SOAP web service proxy: it inherits SoapHttpClientProtocol, and
' that base class turns calls into SOAP messages over HTTP sent to the Url set in the constructor.
' One stored authentication value is shared by every call made through the same instance, so
' callers set it before use and reuse the proxy. Per-operation callback fields and Completed
' events are declared under matching operation names. Partial lets the compiler merge further
' members of this class from other declarations. The XmlInclude attributes let the XML serializer
' accept ServiceDataObject and ServiceDataObject1 where a base type is declared.
Option Strict On
Option Explicit On


#Disable Warning BC1591

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_DocumentManagement", [Namespace]:="urn:DocMan.service.livelink.opentext.com"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ServiceDataObject1)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ServiceDataObject))>  _
Partial Public Class DocumentManagement
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Backing store for OTAuthenticationValue; it starts as Nothing and keeps whatever was last
    ''' assigned, so all code sharing this proxy instance sees the same value.
    ''' </summary>
    Private oTAuthenticationValueField As OTAuthentication
    
    ''' <summary>
    ''' Each SendOrPostCallback field is a delegate slot for one named operation; the delegate takes
    ''' a single Object state argument, the shape that SynchronizationContext.Post expects. The
    ''' constructor assigns none of them, so each starts as Nothing.
    ''' </summary>
    Private GetNodeRightsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SetNodeRightsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddNodeRightOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RemoveNodeRightOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateNodeRightOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' The Context and non-Context variants of an operation get separate slots, so their callbacks
    ''' never share a delegate.
    ''' </summary>
    Private UpdateNodeRightsContextOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateNodeRightsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetNodesInContainerOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateShortcutOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateMultilingualMetadataOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetAllMultilingualMetadataOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetMultilingualMetadataOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetNodeGUIDOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetNodeByGUIDOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetVersionGUIDOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetVersionByGUIDOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RenameNodeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RepositionNodeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RearrangeNodesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ReserveNodeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UnreserveNodeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetVersionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetVersionContentsOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Same pattern as GetVersionContents: a distinct slot for the Context variant.
    ''' </summary>
    Private GetVersionContentsContextOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddVersionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddVersionContextOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddMajorVersionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddMajorVersionContextOperationCompleted As System.Threading.SendOrPostCallback
    
    Private PurgeVersionsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private PromoteVersionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ListNodesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ListNodesByPageOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ListReferencesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CopyNodeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DeleteNodeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private MoveNodeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateVersionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DeleteVersionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private LockVersionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UnlockVersionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateReleaseOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ListReleasesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetReleaseOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DeleteReleaseOperationCompleted As System.Threading.SendOrPostCallback
    
    Private LockReleaseOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UnlockReleaseOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetNodeAuditRecordsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetPagedNodeAuditDataOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateFolderOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateDocumentOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateDocumentContextOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateURLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateCategoryOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpgradeCategoryItemsContextOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpgradeCategoryItemsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetNodeTemplateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetNodeTypesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateNodeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateNodeAndVersionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateNodeAndVersionContextOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetNodeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetNodesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetRootNodeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetNodeByNameOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetNodeByNicknameOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetNodesByNicknameOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetNodeByPathOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetAttributeGroupTemplateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetAttributeGroupDefinitionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetCategoryDefinitionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetCategoryDefinitionsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetCategoryTemplateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ListRenditionsOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Parameterless constructor: the base initialization runs first, then the endpoint is fixed,
    ''' so a new instance needs no further setup before its Url is usable.
    ''' </summary>
    Public Sub New()
        ' An explicit MyBase.New must be the first statement of a VB constructor; it sets up the
        ' SoapHttpClientProtocol defaults before Url is written.
        MyBase.New
        ' Every instance starts at this fixed endpoint. To reach a different server, assign Url
        ' after construction and before making requests, because the base class reads Url as each
        ' request is built.
        Me.Url = "http://docserver.example:6184/les-services-NAB/services/DocumentManagement"
    End Sub
    
    ''' <summary>
    ''' Plain get/set with no validation: assigning Nothing is accepted and clears the stored value.
    ''' </summary>
    Public Property OTAuthenticationValue() As OTAuthentication
        Get
            ' Returns the stored field directly, with nothing computed or defaulted on read.
            Return Me.oTAuthenticationValueField
        End Get
        Set
            ' Overwrites the previous value, so later calls on this instance use the new one.
            Me.oTAuthenticationValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Completion events, declared per operation name. RaiseEvent with no attached handler does
    ''' nothing, so a caller that wants a result through these must subscribe before the result
    ''' arrives.
    ''' </summary>
    Public Event GetNodeRightsCompleted As GetNodeRightsCompletedEventHandler
    
    Public Event SetNodeRightsCompleted As SetNodeRightsCompletedEventHandler
    
    Public Event AddNodeRightCompleted As AddNodeRightCompletedEventHandler
    
    Public Event RemoveNodeRightCompleted As RemoveNodeRightCompletedEventHandler
    
    Public Event UpdateNodeRightCompleted As UpdateNodeRightCompletedEventHandler
    
    Public Event UpdateNodeRightsContextCompleted As UpdateNodeRightsContextCompletedEventHandler
    
    Public Event UpdateNodeRightsCompleted As UpdateNodeRightsCompletedEventHandler
    
    Public Event GetNodesInContainerCompleted As GetNodesInContainerCompletedEventHandler
    
    ''' <summary>
    ''' Declared like the events above; the delegate type fixes the signature a subscriber's handler
    ''' must match.
    ''' </summary>
    Public Event CreateShortcutCompleted As CreateShortcutCompletedEventHandler
    
End Class

#Enable Warning BC1591

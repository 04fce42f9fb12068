' Declares public events on this SOAP HTTP client class, one per operation name, covering
' multilingual metadata, GUID lookups, node moves and reservations, version reads and writes, and
' node listing. Each event has its own handler delegate type, so subscribers are wired per
' operation and a handler attached to one event receives nothing from another. With Option Strict
' Off, the rest of the partial class may use late binding and implicit narrowing conversions.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DocumentManagement
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' In Visual Basic, raising an event with no attached handlers does nothing, so callers need
    ''' not subscribe.
    ''' </summary>
    Public Event UpdateMultilingualMetadataCompleted As UpdateMultilingualMetadataCompletedEventHandler
    
    Public Event GetAllMultilingualMetadataCompleted As GetAllMultilingualMetadataCompletedEventHandler
    
    Public Event GetMultilingualMetadataCompleted As GetMultilingualMetadataCompletedEventHandler
    
    Public Event GetNodeGUIDCompleted As GetNodeGUIDCompletedEventHandler
    
    Public Event GetNodeByGUIDCompleted As GetNodeByGUIDCompletedEventHandler
    
    Public Event GetVersionGUIDCompleted As GetVersionGUIDCompletedEventHandler
    
    Public Event GetVersionByGUIDCompleted As GetVersionByGUIDCompletedEventHandler
    
    Public Event RenameNodeCompleted As RenameNodeCompletedEventHandler
    
    Public Event RepositionNodeCompleted As RepositionNodeCompletedEventHandler
    
    Public Event RearrangeNodesCompleted As RearrangeNodesCompletedEventHandler
    
    Public Event ReserveNodeCompleted As ReserveNodeCompletedEventHandler
    
    Public Event UnreserveNodeCompleted As UnreserveNodeCompletedEventHandler
    
    Public Event GetVersionCompleted As GetVersionCompletedEventHandler
    
    Public Event GetVersionContentsCompleted As GetVersionContentsCompletedEventHandler
    
    ''' <summary>
    ''' The Context variants are distinct events, so a handler on the plain operation is never
    ''' called for its Context counterpart.
    ''' </summary>
    Public Event GetVersionContentsContextCompleted As GetVersionContentsContextCompletedEventHandler
    
    Public Event AddVersionCompleted As AddVersionCompletedEventHandler
    
    Public Event AddVersionContextCompleted As AddVersionContextCompletedEventHandler
    
    Public Event AddMajorVersionCompleted As AddMajorVersionCompletedEventHandler
    
    Public Event AddMajorVersionContextCompleted As AddMajorVersionContextCompletedEventHandler
    
    Public Event PurgeVersionsCompleted As PurgeVersionsCompletedEventHandler
    
    Public Event PromoteVersionCompleted As PromoteVersionCompletedEventHandler
    
    ''' <summary>
    ''' The paged listing has its own event, separate from ListNodesCompleted, so subscribe to the
    ''' one matching the call used.
    ''' </summary>
    Public Event ListNodesCompleted As ListNodesCompletedEventHandler
    
    Public Event ListNodesByPageCompleted As ListNodesByPageCompletedEventHandler
End Class

' Declares public events on a SOAP-over-HTTP client class, one per web-service operation, covering
' node templates, types, creation and lookup, attribute group and category definitions, and
' renditions. The class is Partial, so these declarations merge with the other parts of
' DocumentManagement into one type. Each event takes its handler signature from its own delegate
' type. Subscribers attach through AddHandler or a WithEvents field.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DocumentManagement
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    Public Event GetNodeTemplateCompleted As GetNodeTemplateCompletedEventHandler
    
    Public Event GetNodeTypesCompleted As GetNodeTypesCompletedEventHandler
    
    Public Event CreateNodeCompleted As CreateNodeCompletedEventHandler
    
    Public Event CreateNodeAndVersionCompleted As CreateNodeAndVersionCompletedEventHandler
    
    ''' <summary>
    ''' This is a separate event from CreateNodeAndVersionCompleted, so a handler attached to one is
    ''' not called for the other.
    ''' </summary>
    Public Event CreateNodeAndVersionContextCompleted As CreateNodeAndVersionContextCompletedEventHandler
    
    Public Event GetNodeCompleted As GetNodeCompletedEventHandler
    
    Public Event GetNodesCompleted As GetNodesCompletedEventHandler
    
    Public Event GetRootNodeCompleted As GetRootNodeCompletedEventHandler
    
    Public Event GetNodeByNameCompleted As GetNodeByNameCompletedEventHandler
    
    Public Event GetNodeByNicknameCompleted As GetNodeByNicknameCompletedEventHandler
    
    ''' <summary>
    ''' The plural event has its own delegate type, distinct from the singular GetNodeByNickname
    ''' event.
    ''' </summary>
    Public Event GetNodesByNicknameCompleted As GetNodesByNicknameCompletedEventHandler
    
    Public Event GetNodeByPathCompleted As GetNodeByPathCompletedEventHandler
    
    Public Event GetAttributeGroupTemplateCompleted As GetAttributeGroupTemplateCompletedEventHandler
    
    Public Event GetAttributeGroupDefinitionCompleted As GetAttributeGroupDefinitionCompletedEventHandler
    
    Public Event GetCategoryDefinitionCompleted As GetCategoryDefinitionCompletedEventHandler
    
    Public Event GetCategoryDefinitionsCompleted As GetCategoryDefinitionsCompletedEventHandler
    
    Public Event GetCategoryTemplateCompleted As GetCategoryTemplateCompletedEventHandler
    
    Public Event ListRenditionsCompleted As ListRenditionsCompletedEventHandler
    
    Public Event CreateRenditionCompleted As CreateRenditionCompletedEventHandler
    
    ''' <summary>
    ''' The Context variant is likewise separate from CreateRenditionCompleted, so a handler must be
    ''' attached to each one it should hear.
    ''' </summary>
    Public Event CreateRenditionContextCompleted As CreateRenditionContextCompletedEventHandler
    
    Public Event DeleteRenditionCompleted As DeleteRenditionCompletedEventHandler
    
    Public Event GetRenditionContentsCompleted As GetRenditionContentsCompletedEventHandler
    
End Class

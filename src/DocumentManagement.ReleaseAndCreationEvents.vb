Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DocumentManagement
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    Public Event ListReferencesCompleted As ListReferencesCompletedEventHandler
    
    '''<remarks/>
    Public Event CopyNodeCompleted As CopyNodeCompletedEventHandler
    
    '''<remarks/>
    Public Event DeleteNodeCompleted As DeleteNodeCompletedEventHandler
    
    '''<remarks/>
    Public Event MoveNodeCompleted As MoveNodeCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateVersionCompleted As UpdateVersionCompletedEventHandler
    
    '''<remarks/>
    Public Event DeleteVersionCompleted As DeleteVersionCompletedEventHandler
    
    '''<remarks/>
    Public Event LockVersionCompleted As LockVersionCompletedEventHandler
    
    '''<remarks/>
    Public Event UnlockVersionCompleted As UnlockVersionCompletedEventHandler
    
    '''<remarks/>
    Public Event CreateReleaseCompleted As CreateReleaseCompletedEventHandler
    
    '''<remarks/>
    Public Event ListReleasesCompleted As ListReleasesCompletedEventHandler
    
    '''<remarks/>
    Public Event GetReleaseCompleted As GetReleaseCompletedEventHandler
    
    '''<remarks/>
    Public Event DeleteReleaseCompleted As DeleteReleaseCompletedEventHandler
    
    '''<remarks/>
    Public Event LockReleaseCompleted As LockReleaseCompletedEventHandler
    
    '''<remarks/>
    Public Event UnlockReleaseCompleted As UnlockReleaseCompletedEventHandler
    
    '''<remarks/>
    Public Event GetNodeAuditRecordsCompleted As GetNodeAuditRecordsCompletedEventHandler
    
    '''<remarks/>
    Public Event GetPagedNodeAuditDataCompleted As GetPagedNodeAuditDataCompletedEventHandler
    
    '''<remarks/>
    Public Event CreateFolderCompleted As CreateFolderCompletedEventHandler
    
    '''<remarks/>
    Public Event CreateDocumentCompleted As CreateDocumentCompletedEventHandler
    
    '''<remarks/>
    Public Event CreateDocumentContextCompleted As CreateDocumentContextCompletedEventHandler
    
    '''<remarks/>
    Public Event CreateURLCompleted As CreateURLCompletedEventHandler
    
    '''<remarks/>
    Public Event CreateCategoryCompleted As CreateCategoryCompletedEventHandler
    
    '''<remarks/>
    Public Event UpgradeCategoryItemsContextCompleted As UpgradeCategoryItemsContextCompletedEventHandler
    
    '''<remarks/>
    Public Event UpgradeCategoryItemsCompleted As UpgradeCategoryItemsCompletedEventHandler
    
End Class

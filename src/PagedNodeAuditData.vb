' Holds one batch of node audit records together with a PageHandle, and also defines
' NodeAuditRecord, the type of each entry. PagedNodeAuditData only stores the array and the
' handle; nothing here fetches further pages or links the handle to the records. Each record is a
' flat set of scalar fields, none of them nullable, so every field is always written.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class PagedNodeAuditData
    Inherits ServiceDataObject

    ''' <summary>
    ''' A flat array with one "AuditRecords" element per entry. Because the element is not nullable,
    ''' a Nothing entry is skipped when written.
    ''' </summary>
    Private auditRecordsField() As NodeAuditRecord

    Private pageHandleField As PageHandle

    <System.Xml.Serialization.XmlElementAttribute("AuditRecords")> _
    Public Property AuditRecords() As NodeAuditRecord()
        Get
            Return Me.auditRecordsField
        End Get
        Set(ByVal value As NodeAuditRecord())
            Me.auditRecordsField = value
        End Set
    End Property

    ''' <summary>
    ''' A reference without IsNullable, so Nothing omits the element.
    ''' </summary>
    Public Property PageHandle() As PageHandle
        Get
            Return Me.pageHandleField
        End Get
        Set(ByVal value As PageHandle)
            Me.pageHandleField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class NodeAuditRecord
    Inherits ServiceDataObject

    ''' <summary>
    ''' Plain Date, so an unset record is written with Date.MinValue instead of being left out.
    ''' XmlSerializer writes it in xs:dateTime form.
    ''' </summary>
    Private auditDateField As Date

    ''' <summary>
    ''' AuditNumber is an Integer code stored as given. The class does not pair it with AuditString.
    ''' </summary>
    Private auditNumberField As Integer

    Private auditStringField As String

    Private nodeIDField As Integer

    ''' <summary>
    ''' NodeID and PerformerID are Integers defaulting to 0. Nothing here checks that they refer to
    ''' existing objects.
    ''' </summary>
    Private performerIDField As Integer

    Public Property AuditDate() As Date
        Get
            Return Me.auditDateField
        End Get
        Set(ByVal value As Date)
            Me.auditDateField = value
        End Set
    End Property

    Public Property AuditNumber() As Integer
        Get
            Return Me.auditNumberField
        End Get
        Set(ByVal value As Integer)
            Me.auditNumberField = value
        End Set
    End Property

    Public Property AuditString() As String
        Get
            Return Me.auditStringField
        End Get
        Set(ByVal value As String)
            Me.auditStringField = value
        End Set
    End Property

    Public Property NodeID() As Integer
        Get
            Return Me.nodeIDField
        End Get
        Set(ByVal value As Integer)
            Me.nodeIDField = value
        End Set
    End Property

    Public Property PerformerID() As Integer
        Get
            Return Me.performerIDField
        End Get
        Set(ByVal value As Integer)
            Me.performerIDField = value
        End Set
    End Property
End Class

' Defines the XML-serializable data objects exchanged with a SOAP web service, and the
' event-argument types that carry the results of its asynchronous calls. Each data class keeps
' private backing fields behind public properties and declares the service namespace through
' XmlType. XmlSerializer therefore maps every public property to a child element of the same name
' in that namespace. Nested members build the larger messages: a Version holds a Metadata, which
' holds AttributeGroups, and a NodeRights holds NodeRight entries that each hold a
' NodePermissions. The completed-event classes store a raw object array and expose its first
' element through a typed Result property, which first checks for failure or cancellation. No
' class here validates its values or relates one value to another; any rule about which fields
' belong together is left to the caller and the service.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Serializable lets runtime serialization copy the private fields by name, so renaming a backing
''' field changes that form even though XmlSerializer only sees the public properties. XmlType puts
''' the elements in the service namespace, and every data class below repeats this same attribute
''' set. DebuggerStepThrough makes the debugger step over the accessors rather than into them.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class NodeContainerInfo
    Inherits ServiceDataObject
    
    ''' <summary>
    ''' A plain Integer with no nullable form, so it is always written. A new instance sends 0, and
    ''' the receiver cannot tell that 0 from a count that was never set.
    ''' </summary>
    Private childCountField As Integer
    
    Private childTypesField() As String
    
    Public Property ChildCount() As Integer
        Get
            Return Me.childCountField
        End Get
        Set
            Me.childCountField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlElement with a name on an array flattens it: each string becomes its own ChildTypes
    ''' element directly under the parent, with no wrapping element. Nothing and an empty array both
    ''' produce zero elements, so the two cannot be told apart on the wire.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ChildTypes")>  _
    Public Property ChildTypes() As String()
        Get
            Return Me.childTypesField
        End Get
        Set
            Me.childTypesField = value
        End Set
    End Property
End Class

''' <summary>
''' Carries one named feature with four nullable typed slots, StringValue and a Type string. Nothing
''' here enforces that Type matches the filled slot or that only one slot is set, so a reader must
''' pick the slot itself and expect the others to be Nothing.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class NodeFeature
    Inherits ServiceDataObject
    
    ''' <summary>
    ''' Nullable so that "no value" can travel separately from False. A Boolean field would always
    ''' send false when unset.
    ''' </summary>
    Private booleanValueField As System.Nullable(Of Boolean)
    
    Private dateValueField As System.Nullable(Of Date)
    
    Private integerValueField As System.Nullable(Of Integer)
    
    Private longValueField As System.Nullable(Of Long)
    
    Private nameField As String
    
    Private stringValueField As String
    
    Private typeField As String
    
    ''' <summary>
    ''' IsNullable true writes a Nothing value as an empty element marked xsi:nil="true" instead of
    ''' leaving it out, and a nil element reads back as Nothing. For example, Nothing gives
    ''' &lt;BooleanValue xsi:nil="true" /&gt; while True gives
    ''' &lt;BooleanValue&gt;true&lt;/BooleanValue&gt;.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property BooleanValue() As System.Nullable(Of Boolean)
        Get
            Return Me.booleanValueField
        End Get
        Set
            Me.booleanValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Dates travel as xsd:dateTime text. The Kind of the Date decides whether, and how, a
    ''' time-zone offset is written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property DateValue() As System.Nullable(Of Date)
        Get
            Return Me.dateValueField
        End Get
        Set
            Me.dateValueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property IntegerValue() As System.Nullable(Of Integer)
        Get
            Return Me.integerValueField
        End Get
        Set
            Me.integerValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Long and Integer values sit in separate slots, and the code never converts between them. A
    ''' number that arrives in LongValue leaves IntegerValue as Nothing, and the other way round.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property LongValue() As System.Nullable(Of Long)
        Get
            Return Me.longValueField
        End Get
        Set
            Me.longValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Unlike the value slots, this has no IsNullable flag. A Nothing name is left out of the XML
    ''' altogether rather than sent as nil.
    ''' </summary>
    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Marked IsNullable, so Nothing goes out as a nil element while an empty string goes out as an
    ''' empty element. The two stay distinct after a round trip.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property StringValue() As String
        Get
            Return Me.stringValueField
        End Get
        Set
            Me.stringValueField = value
        End Set
    End Property
    
    Public Property Type() As String
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property
End Class

''' <summary>
''' A wrapper whose only content is the flattened list of AttributeGroup elements. Version.Metadata
''' nests it, so a version's metadata serializes as a Metadata element containing repeated
''' AttributeGroups elements.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class Metadata
    Inherits ServiceDataObject
    
    Private attributeGroupsField() As AttributeGroup
    
    <System.Xml.Serialization.XmlElementAttribute("AttributeGroups")>  _
    Public Property AttributeGroups() As AttributeGroup()
        Get
            Return Me.attributeGroupsField
        End Get
        Set
            Me.attributeGroupsField = value
        End Set
    End Property
End Class

''' <summary>
''' Key, DisplayName and Type are plain strings that are left out of the XML when Nothing. Values
''' holds DataValue items flattened as repeated Values elements, kept in array order.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class AttributeGroup
    Inherits ServiceDataObject
    
    Private displayNameField As String
    
    Private keyField As String
    
    Private typeField As String
    
    Private valuesField() As DataValue
    
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
    
    Public Property Key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
    Public Property Type() As String
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each array item becomes a sibling Values element. The array order is the element order on
    ''' the wire, so index positions survive a round trip, but a Nothing array and an empty one look
    ''' the same.
    ''' </summary>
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

''' <summary>
''' Nine independent Boolean flags with no nullable form, so every flag is always written. A new
''' instance sends nine explicit false values, not missing ones. To change one flag, copy the other
''' eight from an instance read back first, or they all go out as false.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class NodePermissions
    Inherits ServiceDataObject
    
    Private addItemsPermissionField As Boolean
    
    Private deletePermissionField As Boolean
    
    Private deleteVersionsPermissionField As Boolean
    
    Private editAttributesPermissionField As Boolean
    
    Private editPermissionsPermissionField As Boolean
    
    Private modifyPermissionField As Boolean
    
    Private reservePermissionField As Boolean
    
    Private seeContentsPermissionField As Boolean
    
    Private seePermissionField As Boolean
    
    Public Property AddItemsPermission() As Boolean
        Get
            Return Me.addItemsPermissionField
        End Get
        Set
            Me.addItemsPermissionField = value
        End Set
    End Property
    
    Public Property DeletePermission() As Boolean
        Get
            Return Me.deletePermissionField
        End Get
        Set
            Me.deletePermissionField = value
        End Set
    End Property
    
    Public Property DeleteVersionsPermission() As Boolean
        Get
            Return Me.deleteVersionsPermissionField
        End Get
        Set
            Me.deleteVersionsPermissionField = value
        End Set
    End Property
    
    Public Property EditAttributesPermission() As Boolean
        Get
            Return Me.editAttributesPermissionField
        End Get
        Set
            Me.editAttributesPermissionField = value
        End Set
    End Property
    
    Public Property EditPermissionsPermission() As Boolean
        Get
            Return Me.editPermissionsPermissionField
        End Get
        Set
            Me.editPermissionsPermissionField = value
        End Set
    End Property
    
    Public Property ModifyPermission() As Boolean
        Get
            Return Me.modifyPermissionField
        End Get
        Set
            Me.modifyPermissionField = value
        End Set
    End Property
    
    Public Property ReservePermission() As Boolean
        Get
            Return Me.reservePermissionField
        End Get
        Set
            Me.reservePermissionField = value
        End Set
    End Property
    
    Public Property SeeContentsPermission() As Boolean
        Get
            Return Me.seeContentsPermissionField
        End Get
        Set
            Me.seeContentsPermissionField = value
        End Set
    End Property
    
    Public Property SeePermission() As Boolean
        Get
            Return Me.seePermissionField
        End Get
        Set
            Me.seePermissionField = value
        End Set
    End Property
End Class

''' <summary>
''' OriginalID is an Integer that is always sent, and OriginalType is omitted when Nothing.
''' VersionNum is nullable, so a reference with no version sends nil and stays distinguishable from
''' version 0.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class NodeReferenceInfo
    Inherits ServiceDataObject
    
    Private originalIDField As Integer
    
    Private originalTypeField As String
    
    ''' <summary>
    ''' Nullable here, while NodeVersionInfo.VersionNum is a plain Integer. Code moving a number
    ''' between the two must decide what to do with Nothing.
    ''' </summary>
    Private versionNumField As System.Nullable(Of Integer)
    
    Public Property OriginalID() As Integer
        Get
            Return Me.originalIDField
        End Get
        Set
            Me.originalIDField = value
        End Set
    End Property
    
    Public Property OriginalType() As String
        Get
            Return Me.originalTypeField
        End Get
        Set
            Me.originalTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property VersionNum() As System.Nullable(Of Integer)
        Get
            Return Me.versionNumField
        End Get
        Set
            Me.versionNumField = value
        End Set
    End Property
End Class

''' <summary>
''' Reserved and ReservedBy are value types, so both are always written. When Reserved is False,
''' ReservedBy still goes out, as 0 unless set. Only ReservedDate can be sent as nil.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class NodeReservationInfo
    Inherits ServiceDataObject
    
    Private reservedField As Boolean
    
    Private reservedByField As Integer
    
    ''' <summary>
    ''' Nullable with IsNullable, so an unreserved item can carry a nil date instead of the Date
    ''' default. The code does not tie this value to Reserved.
    ''' </summary>
    Private reservedDateField As System.Nullable(Of Date)
    
    Public Property Reserved() As Boolean
        Get
            Return Me.reservedField
        End Get
        Set
            Me.reservedField = value
        End Set
    End Property
    
    Public Property ReservedBy() As Integer
        Get
            Return Me.reservedByField
        End Get
        Set
            Me.reservedByField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property ReservedDate() As System.Nullable(Of Date)
        Get
            Return Me.reservedDateField
        End Get
        Set
            Me.reservedDateField = value
        End Set
    End Property
End Class

''' <summary>
''' Combines versioning settings with the full Versions list. Several numbers here are nullable
''' while the matching members of Version are not. For example, FileDataSize Nothing here sends nil,
''' but a Version whose FileDataSize was never set sends 0.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class NodeVersionInfo
    Inherits ServiceDataObject
    
    ''' <summary>
    ''' AdvancedVersionControl and SupportsAdvancedVersionControl are separate Booleans, both always
    ''' written. Nothing here stops the first being True while the second is False.
    ''' </summary>
    Private advancedVersionControlField As Boolean
    
    Private fileDataSizeField As System.Nullable(Of Long)
    
    Private fileResSizeField As System.Nullable(Of Integer)
    
    Private majorField As System.Nullable(Of Integer)
    
    Private mimeTypeField As String
    
    Private supportsAdvancedVersionControlField As Boolean
    
    ''' <summary>
    ''' A plain Integer, so it is always sent and defaults to 0, unlike the nullable VersionNum on
    ''' NodeReferenceInfo.
    ''' </summary>
    Private versionNumField As Integer
    
    ''' <summary>
    ''' Version here binds to the Version class declared below, not System.Version. A type in the
    ''' current namespace takes precedence over the Imports System namespace, so moving either type
    ''' to another namespace could change which one these members use.
    ''' </summary>
    Private versionsField() As Version
    
    Private versionsToKeepField As System.Nullable(Of Integer)
    
    Public Property AdvancedVersionControl() As Boolean
        Get
            Return Me.advancedVersionControlField
        End Get
        Set
            Me.advancedVersionControlField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property FileDataSize() As System.Nullable(Of Long)
        Get
            Return Me.fileDataSizeField
        End Get
        Set
            Me.fileDataSizeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property FileResSize() As System.Nullable(Of Integer)
        Get
            Return Me.fileResSizeField
        End Get
        Set
            Me.fileResSizeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Major() As System.Nullable(Of Integer)
        Get
            Return Me.majorField
        End Get
        Set
            Me.majorField = value
        End Set
    End Property
    
    Public Property MimeType() As String
        Get
            Return Me.mimeTypeField
        End Get
        Set
            Me.mimeTypeField = value
        End Set
    End Property
    
    Public Property SupportsAdvancedVersionControl() As Boolean
        Get
            Return Me.supportsAdvancedVersionControlField
        End Get
        Set
            Me.supportsAdvancedVersionControlField = value
        End Set
    End Property
    
    Public Property VersionNum() As Integer
        Get
            Return Me.versionNumField
        End Get
        Set
            Me.versionNumField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Flattened like the other arrays: each Version becomes a sibling Versions element in array
    ''' order, with no wrapper. An empty list sends no elements at all.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Versions")>  _
    Public Property Versions() As Version()
        Get
            Return Me.versionsField
        End Get
        Set
            Me.versionsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable with IsNullable, so leaving it Nothing sends nil rather than 0. No range is checked
    ''' here, so a negative count reaches the service unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property VersionsToKeep() As System.Nullable(Of Integer)
        Get
            Return Me.versionsToKeepField
        End Get
        Set
            Me.versionsToKeepField = value
        End Set
    End Property
End Class

''' <summary>
''' The largest record here: file attributes, lock state, owner and provider identifiers, and a
''' nested Metadata object, each a separate element. Non-nullable members such as FileDataSize,
''' FilePlatform, Locked, Owner, VerMajor and VerMinor are always sent and default to 0. The date
''' members and LockedBy are nullable and go out as nil when Nothing.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class Version
    Inherits ServiceDataObject
    
    Private commentField As String
    
    Private createDateField As System.Nullable(Of Date)
    
    Private fileCreateDateField As System.Nullable(Of Date)
    
    Private fileCreatorField As String
    
    ''' <summary>
    ''' Long, not nullable, so a Version built locally without a size sends 0.
    ''' NodeVersionInfo.FileDataSize, by contrast, can send nil.
    ''' </summary>
    Private fileDataSizeField As Long
    
    Private fileModifyDateField As System.Nullable(Of Date)
    
    Private filenameField As String
    
    Private filePlatformField As Integer
    
    Private fileResSizeField As Integer
    
    Private fileTypeField As String
    
    Private idField As Integer
    
    ''' <summary>
    ''' An Integer rather than a Boolean, so it carries whatever number the service sends. The code
    ''' gives no meaning to particular values and does not tie this field to LockedBy or LockedDate.
    ''' </summary>
    Private lockedField As Integer
    
    Private lockedByField As System.Nullable(Of Integer)
    
    Private lockedDateField As System.Nullable(Of Date)
    
    ''' <summary>
    ''' Has no IsNullable flag, so a Nothing Metadata is left out of the XML entirely. When present
    ''' it writes a Metadata element holding its own flattened AttributeGroups.
    ''' </summary>
    Private metadataField As Metadata
    
    Private mimeTypeField As String
    
    Private modifyDateField As System.Nullable(Of Date)
    
    Private nameField As String
    
    ''' <summary>
    ''' ID, NodeID, Number and Owner are independent Integers, each always written. Nothing here
    ''' checks that NodeID matches the node a Version was fetched under.
    ''' </summary>
    Private nodeIDField As Integer
    
    Private numberField As Integer
    
    Private ownerField As Integer
    
    Private providerIDField As Integer
    
    Private providerNameField As String
    
    Private typeField As String
    
    ''' <summary>
    ''' VerMajor and VerMinor default to 0 and are always sent. A Version built without setting them
    ''' goes out as 0 and 0, not as absent.
    ''' </summary>
    Private verMajorField As Integer
    
    Private verMinorField As Integer
    
    Public Property Comment() As String
        Get
            Return Me.commentField
        End Get
        Set
            Me.commentField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me.createDateField
        End Get
        Set
            Me.createDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property FileCreateDate() As System.Nullable(Of Date)
        Get
            Return Me.fileCreateDateField
        End Get
        Set
            Me.fileCreateDateField = value
        End Set
    End Property
    
    Public Property FileCreator() As String
        Get
            Return Me.fileCreatorField
        End Get
        Set
            Me.fileCreatorField = value
        End Set
    End Property
    
    Public Property FileDataSize() As Long
        Get
            Return Me.fileDataSizeField
        End Get
        Set
            Me.fileDataSizeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property FileModifyDate() As System.Nullable(Of Date)
        Get
            Return Me.fileModifyDateField
        End Get
        Set
            Me.fileModifyDateField = value
        End Set
    End Property
    
    Public Property Filename() As String
        Get
            Return Me.filenameField
        End Get
        Set
            Me.filenameField = value
        End Set
    End Property
    
    Public Property FilePlatform() As Integer
        Get
            Return Me.filePlatformField
        End Get
        Set
            Me.filePlatformField = value
        End Set
    End Property
    
    Public Property FileResSize() As Integer
        Get
            Return Me.fileResSizeField
        End Get
        Set
            Me.fileResSizeField = value
        End Set
    End Property
    
    Public Property FileType() As String
        Get
            Return Me.fileTypeField
        End Get
        Set
            Me.fileTypeField = value
        End Set
    End Property
    
    Public Property ID() As Integer
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    Public Property Locked() As Integer
        Get
            Return Me.lockedField
        End Get
        Set
            Me.lockedField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property LockedBy() As System.Nullable(Of Integer)
        Get
            Return Me.lockedByField
        End Get
        Set
            Me.lockedByField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property LockedDate() As System.Nullable(Of Date)
        Get
            Return Me.lockedDateField
        End Get
        Set
            Me.lockedDateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The property shares its name with the Metadata type. Inside this class an unqualified
    ''' Metadata in an expression refers to the property, so code here that needs the type must
    ''' qualify it.
    ''' </summary>
    Public Property Metadata() As Metadata
        Get
            Return Me.metadataField
        End Get
        Set
            Me.metadataField = value
        End Set
    End Property
    
    Public Property MimeType() As String
        Get
            Return Me.mimeTypeField
        End Get
        Set
            Me.mimeTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property ModifyDate() As System.Nullable(Of Date)
        Get
            Return Me.modifyDateField
        End Get
        Set
            Me.modifyDateField = value
        End Set
    End Property
    
    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    Public Property NodeID() As Integer
        Get
            Return Me.nodeIDField
        End Get
        Set
            Me.nodeIDField = value
        End Set
    End Property
    
    Public Property Number() As Integer
        Get
            Return Me.numberField
        End Get
        Set
            Me.numberField = value
        End Set
    End Property
    
    Public Property Owner() As Integer
        Get
            Return Me.ownerField
        End Get
        Set
            Me.ownerField = value
        End Set
    End Property
    
    Public Property ProviderID() As Integer
        Get
            Return Me.providerIDField
        End Get
        Set
            Me.providerIDField = value
        End Set
    End Property
    
    Public Property ProviderName() As String
        Get
            Return Me.providerNameField
        End Get
        Set
            Me.providerNameField = value
        End Set
    End Property
    
    Public Property Type() As String
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property
    
    Public Property VerMajor() As Integer
        Get
            Return Me.verMajorField
        End Get
        Set
            Me.verMajorField = value
        End Set
    End Property
    
    Public Property VerMinor() As Integer
        Get
            Return Me.verMinorField
        End Get
        Set
            Me.verMinorField = value
        End Set
    End Property
End Class

''' <summary>
''' Paging and filtering input. PageNumber and PageSize are Integers that are always sent, so a new
''' instance asks for page 0 of size 0 unless both are set. NameFilter, TypeFilter and PageContext
''' are omitted from the XML when Nothing. No range is checked, so zero or negative values reach the
''' service as they are.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class NodePageSpecification
    Inherits ServiceDataObject
    
    ''' <summary>
    ''' ContainersOnly and IncludeHiddenNodes default to False and are always written. Leaving them
    ''' alone therefore sends an explicit false, not an absent flag.
    ''' </summary>
    Private containersOnlyField As Boolean
    
    Private includeHiddenNodesField As Boolean
    
    Private nameFilterField As String
    
    ''' <summary>
    ''' An opaque string that this class only carries. It never reads, builds or checks its
    ''' contents.
    ''' </summary>
    Private pageContextField As String
    
    Private pageNumberField As Integer
    
    Private pageSizeField As Integer
    
    Private typeFilterField As String
    
    Public Property ContainersOnly() As Boolean
        Get
            Return Me.containersOnlyField
        End Get
        Set
            Me.containersOnlyField = value
        End Set
    End Property
    
    Public Property IncludeHiddenNodes() As Boolean
        Get
            Return Me.includeHiddenNodesField
        End Get
        Set
            Me.includeHiddenNodesField = value
        End Set
    End Property
    
    Public Property NameFilter() As String
        Get
            Return Me.nameFilterField
        End Get
        Set
            Me.nameFilterField = value
        End Set
    End Property
    
    Public Property PageContext() As String
        Get
            Return Me.pageContextField
        End Get
        Set
            Me.pageContextField = value
        End Set
    End Property
    
    Public Property PageNumber() As Integer
        Get
            Return Me.pageNumberField
        End Get
        Set
            Me.pageNumberField = value
        End Set
    End Property
    
    Public Property PageSize() As Integer
        Get
            Return Me.pageSizeField
        End Get
        Set
            Me.pageSizeField = value
        End Set
    End Property
    
    Public Property TypeFilter() As String
        Get
            Return Me.typeFilterField
        End Get
        Set
            Me.typeFilterField = value
        End Set
    End Property
End Class

''' <summary>
''' Pairs a NodeID with a Position, both Integers with no range check and no nullable form. A
''' position of 0 is sent as 0 rather than omitted.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class NodePosition
    Inherits ServiceDataObject
    
    Private nodeIDField As Integer
    
    Private positionField As Integer
    
    Public Property NodeID() As Integer
        Get
            Return Me.nodeIDField
        End Get
        Set
            Me.nodeIDField = value
        End Set
    End Property
    
    Public Property Position() As Integer
        Get
            Return Me.positionField
        End Get
        Set
            Me.positionField = value
        End Set
    End Property
End Class

''' <summary>
''' All three strings are marked IsNullable, so each Nothing goes out as a nil element instead of
''' being omitted. Elsewhere in this file, plain string members are simply absent when Nothing.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class MultilingualMetadata
    Inherits ServiceDataObject
    
    Private descriptionField As String
    
    Private languageCodeField As String
    
    Private nameField As String
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Free text. No language-code format is checked here, so any string, including an empty one,
    ''' is sent as given.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property LanguageCode() As String
        Get
            Return Me.languageCodeField
        End Get
        Set
            Me.languageCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
End Class

''' <summary>
''' MaxDepth and MaxResults are plain Integers with no nullable form, so both are always written and
''' default to 0 on a new instance. Whatever the service makes of 0 or negative values is not
''' decided here.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class GetNodesInContainerOptions
    Inherits ServiceDataObject
    
    Private maxDepthField As Integer
    
    Private maxResultsField As Integer
    
    Public Property MaxDepth() As Integer
        Get
            Return Me.maxDepthField
        End Get
        Set
            Me.maxDepthField = value
        End Set
    End Property
    
    Public Property MaxResults() As Integer
        Get
            Return Me.maxResultsField
        End Get
        Set
            Me.maxResultsField = value
        End Set
    End Property
End Class

''' <summary>
''' Reports counts and carries a ChunkedOperationContext. NodeCount, SkippedNodeCount and
''' TotalNodeCount are independent Integers, and nothing checks that one fits within another. For
''' example, a skipped count larger than the total would pass through unchanged.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class NodeRightUpdateInfo
    Inherits ServiceDataObject
    
    ''' <summary>
    ''' Omitted from the XML when Nothing. The same type is the Result of
    ''' UpdateNodeRightsContextCompletedEventArgs.
    ''' </summary>
    Private contextField As ChunkedOperationContext
    
    Private nodeCountField As Integer
    
    Private skippedNodeCountField As Integer
    
    Private totalNodeCountField As Integer
    
    Public Property Context() As ChunkedOperationContext
        Get
            Return Me.contextField
        End Get
        Set
            Me.contextField = value
        End Set
    End Property
    
    Public Property NodeCount() As Integer
        Get
            Return Me.nodeCountField
        End Get
        Set
            Me.nodeCountField = value
        End Set
    End Property
    
    Public Property SkippedNodeCount() As Integer
        Get
            Return Me.skippedNodeCountField
        End Get
        Set
            Me.skippedNodeCountField = value
        End Set
    End Property
    
    Public Property TotalNodeCount() As Integer
        Get
            Return Me.totalNodeCountField
        End Get
        Set
            Me.totalNodeCountField = value
        End Set
    End Property
End Class

''' <summary>
''' Links a RightID and a Type string to one NodePermissions set. RightID is always written, while
''' Permissions and Type are left out when Nothing.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class NodeRight
    Inherits ServiceDataObject
    
    ''' <summary>
    ''' A single nested NodePermissions. When present, it sends all nine flags, because each of them
    ''' is a plain Boolean.
    ''' </summary>
    Private permissionsField As NodePermissions
    
    Private rightIDField As Integer
    
    Private typeField As String
    
    Public Property Permissions() As NodePermissions
        Get
            Return Me.permissionsField
        End Get
        Set
            Me.permissionsField = value
        End Set
    End Property
    
    Public Property RightID() As Integer
        Get
            Return Me.rightIDField
        End Get
        Set
            Me.rightIDField = value
        End Set
    End Property
    
    Public Property Type() As String
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property
End Class

''' <summary>
''' Groups three single NodeRight members, each left out when Nothing, with an ACLRights array
''' flattened as repeated ACLRights elements. The code does not stop the same RightID from appearing
''' in more than one of them.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")>  _
Public Class NodeRights
    Inherits ServiceDataObject
    
    ''' <summary>
    ''' Flattened like the other arrays. Nothing and an empty array both send no ACLRights elements,
    ''' so a receiver cannot tell "no entries" from "not supplied".
    ''' </summary>
    Private aCLRightsField() As NodeRight
    
    Private ownerGroupRightField As NodeRight
    
    Private ownerRightField As NodeRight
    
    Private publicRightField As NodeRight
    
    <System.Xml.Serialization.XmlElementAttribute("ACLRights")>  _
    Public Property ACLRights() As NodeRight()
        Get
            Return Me.aCLRightsField
        End Get
        Set
            Me.aCLRightsField = value
        End Set
    End Property
    
    Public Property OwnerGroupRight() As NodeRight
        Get
            Return Me.ownerGroupRightField
        End Get
        Set
            Me.ownerGroupRightField = value
        End Set
    End Property
    
    Public Property OwnerRight() As NodeRight
        Get
            Return Me.ownerRightField
        End Get
        Set
            Me.ownerRightField = value
        End Set
    End Property
    
    Public Property PublicRight() As NodeRight
        Get
            Return Me.publicRightField
        End Get
        Set
            Me.publicRightField = value
        End Set
    End Property
End Class

''' <summary>
''' Event arguments for a completed asynchronous call. The base AsyncCompletedEventArgs keeps the
''' error, the cancelled flag and the user state, and this class adds only the raw results array.
''' Every completed-event class below has the same shape and differs only in the type that Result
''' casts to.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetNodeRightsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the array reference that was passed in, not a copy. Changes the creator makes to the
    ''' array later show through Result.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so only code in the same assembly can construct these arguments. The results array
    ''' must hold the call's return value at index 0.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As NodeRights
        Get
            ' RaiseExceptionIfNecessary throws TargetInvocationException wrapping Error when the
            ' call failed, and otherwise InvalidOperationException when it was cancelled. Result
            ' therefore never returns a value from a failed or cancelled call.
            Me.RaiseExceptionIfNecessary
            ' A Nothing element casts to Nothing, and an element of another type throws
            ' InvalidCastException. An empty array throws IndexOutOfRangeException before any
            ' cast, and a Nothing array throws NullReferenceException.
            Return CType(Me.results(0),NodeRights)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, with Result typed as ChunkedOperationContext, the type NodeRightUpdateInfo.Context
''' also holds.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class UpdateNodeRightsContextCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As ChunkedOperationContext
        Get
            ' Failure and cancellation are checked before the cast, so reading Result on a failed
            ' call throws even if results holds a value.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),ChunkedOperationContext)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, with Result typed as NodeRightUpdateInfo. The counts and context come back
''' together in one object.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class UpdateNodeRightsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As NodeRightUpdateInfo
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),NodeRightUpdateInfo)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, with Result typed as a Node array.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetNodesInContainerCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Node()
        Get
            Me.RaiseExceptionIfNecessary
            ' The cast to Node() succeeds only when the stored object really is a Node array, or
            ' an array of a type derived from Node through array covariance. An Object() that
            ' merely holds Node items throws InvalidCastException.
            Return CType(Me.results(0),Node())
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, with Result typed as a single Node.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CreateShortcutCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Node
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, with Result typed as a MultilingualMetadata array. The array elements keep the
''' nil-versus-absent rules of that class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetAllMultilingualMetadataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As MultilingualMetadata()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),MultilingualMetadata())
        End Get
    End Property
End Class

''' <summary>
''' Identical in shape to GetAllMultilingualMetadataCompletedEventArgs and cast to the same array
''' type. Only the event that uses it differs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetMultilingualMetadataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As MultilingualMetadata()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),MultilingualMetadata())
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, with Result typed as String.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetNodeGUIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' CType from Object to String converts rather than rejecting: an Integer 5 stored here
            ' would come back as "5". A Nothing element still gives Nothing.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, with Result typed as a single Node.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetNodeByGUIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Node
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Node)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, with Result typed as String. The same Object-to-String conversion applies to its
''' first element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetVersionGUIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern. Result casts to the Version class declared above, not System.Version, for the same
''' name-lookup reason given at NodeVersionInfo.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetVersionByGUIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Version
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Version)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, with Result typed as this file's Version class. The cast fails with
''' InvalidCastException if a System.Version were ever stored.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetVersionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Version
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Version)
        End Get
    End Property
End Class

''' <summary>
''' Same pattern, with Result typed as Attachment, a type declared elsewhere.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetVersionContentsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Attachment
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Attachment)
        End Get
    End Property
End Class

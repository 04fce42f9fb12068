' Describes one node as a flat set of scalar fields plus references to several nested objects:
' container, reference, reservation and version info, permissions and metadata. The properties
' only store what they are given, so a Node read from XML holds whatever the XML carried, and its
' nested references stay Nothing when their elements are absent. Optional scalars are Nullable and
' marked IsNullable, so a missing value is written as xsi:nil. Plain Integer and Boolean members
' are always written and default to 0 or False. NodePageResult returns arrays of this type.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class Node
    Inherits ServiceDataObject

    ''' <summary>
    ''' Written as xsi:nil when Nothing, which distinguishes an unset value from 0.
    ''' </summary>
    Private catalogField As System.Nullable(Of Integer)

    ''' <summary>
    ''' A String marked IsNullable, so Nothing is sent as xsi:nil rather than left out as it is for
    ''' the unmarked strings Name, DisplayType and Type.
    ''' </summary>
    Private commentField As String

    ''' <summary>
    ''' Nested object without IsNullable: Nothing drops the element, and a reader gets Nothing back
    ''' when the element is missing. Permissions, ReferenceInfo, ReservationInfo, VersionInfo and
    ''' Metadata behave the same way.
    ''' </summary>
    Private containerInfoField As NodeContainerInfo

    Private createDateField As System.Nullable(Of Date)

    Private createdByField As System.Nullable(Of Integer)

    Private displayTypeField As String

    ''' <summary>
    ''' Written as one "Features" element per entry with no wrapper. Nothing and an empty array both
    ''' write nothing.
    ''' </summary>
    Private featuresField() As NodeFeature

    ''' <summary>
    ''' ID, ParentID and VolumeID are plain Integers that are always written, so an unfilled Node
    ''' sends 0 for each.
    ''' </summary>
    Private idField As Integer

    ''' <summary>
    ''' The four Is flags are independent Booleans. Nothing here makes them agree with whether
    ''' ContainerInfo, ReferenceInfo, ReservationInfo or VersionInfo is set.
    ''' </summary>
    Private isContainerField As Boolean

    Private isReferenceField As Boolean

    Private isReservableField As Boolean

    Private isVersionableField As Boolean

    Private metadataField As Metadata

    Private modifyDateField As System.Nullable(Of Date)

    Private nameField As String

    Private nicknameField As String

    Private parentIDField As Integer

    ''' <summary>
    ''' Only a stored flag; the class does not use it to decide which other fields are filled.
    ''' </summary>
    Private partialDataField As Boolean

    Private permissionsField As NodePermissions

    Private positionField As System.Nullable(Of Integer)

    Private referenceInfoField As NodeReferenceInfo

    Private releasedField As Boolean

    Private reservationInfoField As NodeReservationInfo

    Private typeField As String

    Private versionInfoField As NodeVersionInfo

    Private volumeIDField As Integer

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Catalog() As System.Nullable(Of Integer)
        Get
            Return Me.catalogField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.catalogField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Comment() As String
        Get
            Return Me.commentField
        End Get
        Set(ByVal value As String)
            Me.commentField = value
        End Set
    End Property

    Public Property ContainerInfo() As NodeContainerInfo
        Get
            Return Me.containerInfoField
        End Get
        Set(ByVal value As NodeContainerInfo)
            Me.containerInfoField = value
        End Set
    End Property

    ''' <summary>
    ''' CreateDate and ModifyDate are optional. The class does not check that ModifyDate falls on or
    ''' after CreateDate.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CreateDate() As System.Nullable(Of Date)
        Get
            Return Me.createDateField
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.createDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property CreatedBy() As System.Nullable(Of Integer)
        Get
            Return Me.createdByField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.createdByField = value
        End Set
    End Property

    Public Property DisplayType() As String
        Get
            Return Me.displayTypeField
        End Get
        Set(ByVal value As String)
            Me.displayTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("Features")> _
    Public Property Features() As NodeFeature()
        Get
            Return Me.featuresField
        End Get
        Set(ByVal value As NodeFeature())
            Me.featuresField = value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return Me.idField
        End Get
        Set(ByVal value As Integer)
            Me.idField = value
        End Set
    End Property

    Public Property IsContainer() As Boolean
        Get
            Return Me.isContainerField
        End Get
        Set(ByVal value As Boolean)
            Me.isContainerField = value
        End Set
    End Property

    Public Property IsReference() As Boolean
        Get
            Return Me.isReferenceField
        End Get
        Set(ByVal value As Boolean)
            Me.isReferenceField = value
        End Set
    End Property

    Public Property IsReservable() As Boolean
        Get
            Return Me.isReservableField
        End Get
        Set(ByVal value As Boolean)
            Me.isReservableField = value
        End Set
    End Property

    Public Property IsVersionable() As Boolean
        Get
            Return Me.isVersionableField
        End Get
        Set(ByVal value As Boolean)
            Me.isVersionableField = value
        End Set
    End Property

    Public Property Metadata() As Metadata
        Get
            Return Me.metadataField
        End Get
        Set(ByVal value As Metadata)
            Me.metadataField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ModifyDate() As System.Nullable(Of Date)
        Get
            Return Me.modifyDateField
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.modifyDateField = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Nickname() As String
        Get
            Return Me.nicknameField
        End Get
        Set(ByVal value As String)
            Me.nicknameField = value
        End Set
    End Property

    Public Property ParentID() As Integer
        Get
            Return Me.parentIDField
        End Get
        Set(ByVal value As Integer)
            Me.parentIDField = value
        End Set
    End Property

    Public Property PartialData() As Boolean
        Get
            Return Me.partialDataField
        End Get
        Set(ByVal value As Boolean)
            Me.partialDataField = value
        End Set
    End Property

    Public Property Permissions() As NodePermissions
        Get
            Return Me.permissionsField
        End Get
        Set(ByVal value As NodePermissions)
            Me.permissionsField = value
        End Set
    End Property

    ''' <summary>
    ''' Optional; Nothing is written as xsi:nil. A given position can be any Integer, since the
    ''' setter does not check it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Position() As System.Nullable(Of Integer)
        Get
            Return Me.positionField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.positionField = value
        End Set
    End Property

    Public Property ReferenceInfo() As NodeReferenceInfo
        Get
            Return Me.referenceInfoField
        End Get
        Set(ByVal value As NodeReferenceInfo)
            Me.referenceInfoField = value
        End Set
    End Property

    ''' <summary>
    ''' Plain Boolean, so it is always written and is False unless set.
    ''' </summary>
    Public Property Released() As Boolean
        Get
            Return Me.releasedField
        End Get
        Set(ByVal value As Boolean)
            Me.releasedField = value
        End Set
    End Property

    Public Property ReservationInfo() As NodeReservationInfo
        Get
            Return Me.reservationInfoField
        End Get
        Set(ByVal value As NodeReservationInfo)
            Me.reservationInfoField = value
        End Set
    End Property

    Public Property Type() As String
        Get
            Return Me.typeField
        End Get
        Set(ByVal value As String)
            Me.typeField = value
        End Set
    End Property

    Public Property VersionInfo() As NodeVersionInfo
        Get
            Return Me.versionInfoField
        End Get
        Set(ByVal value As NodeVersionInfo)
            Me.versionInfoField = value
        End Set
    End Property

    Public Property VolumeID() As Integer
        Get
            Return Me.volumeIDField
        End Get
        Set(ByVal value As Integer)
            Me.volumeIDField = value
        End Set
    End Property
End Class

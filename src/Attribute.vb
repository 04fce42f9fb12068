' Holds the settings that all attribute kinds share. It is a plain serializable data object whose
' properties only store and return their fields. It is the root of the attribute hierarchy:
' PrimitiveAttribute and SetAttribute derive from it, and the typed value classes derive from
' PrimitiveAttribute. When an Attribute-typed reference holds a subclass, XmlSerializer writes it
' with an xsi:type that names that subclass, which is why the class lists its descendants in
' XmlInclude. No setter checks its input, so any range or consistency rules must be kept by
' callers.
Option Strict On
Option Explicit On

''' <summary>
''' Each XmlInclude names a type that can appear where Attribute is declared. Dropping one makes
''' XmlSerializer throw InvalidOperationException when an instance of that type is written through
''' an Attribute reference, and it can no longer map an xsi:type that names it when reading.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PrimitiveAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IntegerAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemReferenceAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RealAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(StringAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(UserAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(BooleanAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(DateAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(MultiLineAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SetAttribute)), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class Attribute
    Inherits ServiceDataObject

    Private displayNameField As String

    Private idField As Integer

    Private keyField As String

    ''' <summary>
    ''' Nullable, so that an unset value differs from zero. Because the property is marked
    ''' IsNullable, Nothing is written as an xsi:nil element instead of being dropped.
    ''' </summary>
    Private maxValuesField As System.Nullable(Of Integer)

    Private minValuesField As System.Nullable(Of Integer)

    ''' <summary>
    ''' Unlike Required and Searchable, this is a BooleanObject reference rather than Nullable(Of
    ''' Boolean) and carries no IsNullable, so Nothing leaves the element out entirely.
    ''' </summary>
    Private readOnlyField As BooleanObject

    Private requiredField As System.Nullable(Of Boolean)

    Private searchableField As System.Nullable(Of Boolean)

    Private typeField As String

    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Plain Integer, so it is always written and reads back as 0 when the element is absent.
    ''' </summary>
    Public Property ID() As Integer
        Get
            Return Me.idField
        End Get
        Set(ByVal value As Integer)
            Me.idField = value
        End Set
    End Property

    Public Property Key() As String
        Get
            Return Me.keyField
        End Get
        Set(ByVal value As String)
            Me.keyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property MaxValues() As System.Nullable(Of Integer)
        Get
            Return Me.maxValuesField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.maxValuesField = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing here checks MinValues against MaxValues or against the length of a subclass's Values
    ''' array; for example, Min 5 with Max 2 is stored as given.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property MinValues() As System.Nullable(Of Integer)
        Get
            Return Me.minValuesField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.minValuesField = value
        End Set
    End Property

    Public Property [ReadOnly]() As BooleanObject
        Get
            Return Me.readOnlyField
        End Get
        Set(ByVal value As BooleanObject)
            Me.readOnlyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Required() As System.Nullable(Of Boolean)
        Get
            Return Me.requiredField
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            Me.requiredField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Searchable() As System.Nullable(Of Boolean)
        Get
            Return Me.searchableField
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            Me.searchableField = value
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
End Class

' Describes a group of attribute definitions, carrying the group's own identifying fields plus an
' array of Attribute objects. Each array entry may be any Attribute subclass, and the serializer
' records the runtime type of each entry through xsi:type.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class AttributeGroupDefinition
    Inherits ServiceDataObject

    Private attributesField() As [Attribute]

    Private displayNameField As String

    Private idField As Integer

    Private keyField As String

    Private typeField As String

    ''' <summary>
    ''' Written flat, as one "Attributes" element per entry with no wrapping element. A Nothing
    ''' array and an empty array both write no elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Attributes")> _
    Public Property Attributes() As [Attribute]()
        Get
            Return Me.attributesField
        End Get
        Set(ByVal value As [Attribute]())
            Me.attributesField = value
        End Set
    End Property

    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Always serialized because Integer has no null state, so an unset group is sent with ID 0.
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

    Public Property Type() As String
        Get
            Return Me.typeField
        End Get
        Set(ByVal value As String)
            Me.typeField = value
        End Set
    End Property
End Class

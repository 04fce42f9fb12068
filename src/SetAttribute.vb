' Represents an attribute made of nested attributes, deriving straight from Attribute rather than
' from PrimitiveAttribute.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class SetAttribute
    Inherits Attribute

    ''' <summary>
    ''' Entries may be any Attribute subclass, including another SetAttribute, and each is written
    ''' with its own xsi:type.
    ''' </summary>
    Private attributesField() As [Attribute]

    Private valuesField() As RowValue

    <System.Xml.Serialization.XmlElementAttribute("Attributes")> _
    Public Property Attributes() As [Attribute]()
        Get
            Return Me.attributesField
        End Get
        Set(ByVal value As [Attribute]())
            Me.attributesField = value
        End Set
    End Property

    ''' <summary>
    ''' Row values are written flat as "Values" elements. Nothing here checks them against
    ''' Attributes.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Values")> _
    Public Property Values() As RowValue()
        Get
            Return Me.valuesField
        End Get
        Set(ByVal value As RowValue())
            Me.valuesField = value
        End Set
    End Property
End Class

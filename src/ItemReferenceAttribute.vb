' Adds a list of referenced item IDs and a list of allowed type strings to the shared attribute
' settings.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class ItemReferenceAttribute
    Inherits PrimitiveAttribute

    ''' <summary>
    ''' The element attribute is not nullable, so string entries that are Nothing are skipped when
    ''' written and the following entries shift up.
    ''' </summary>
    Private validTypesField() As String

    Private valuesField() As System.Nullable(Of Integer)

    <System.Xml.Serialization.XmlElementAttribute("ValidTypes")> _
    Public Property ValidTypes() As String()
        Get
            Return Me.validTypesField
        End Get
        Set(ByVal value As String())
            Me.validTypesField = value
        End Set
    End Property

    ''' <summary>
    ''' Entries are nullable Integers, written as xsi:nil when Nothing, so an empty slot keeps its
    ''' place.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Values", IsNullable:=True)> _
    Public Property Values() As System.Nullable(Of Integer)()
        Get
            Return Me.valuesField
        End Get
        Set(ByVal value As System.Nullable(Of Integer)())
            Me.valuesField = value
        End Set
    End Property
End Class

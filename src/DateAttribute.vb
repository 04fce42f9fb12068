' Adds date values, a list of allowed dates and an optional ShowTime flag to the shared attribute
' settings.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class DateAttribute
    Inherits PrimitiveAttribute

    Private showTimeField As System.Nullable(Of Boolean)

    ''' <summary>
    ''' Entries are non-nullable Date, so this list cannot hold a gap. Values, by contrast, has
    ''' entries that may be Nothing.
    ''' </summary>
    Private validValuesField() As Date

    Private valuesField() As System.Nullable(Of Date)

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ShowTime() As System.Nullable(Of Boolean)
        Get
            Return Me.showTimeField
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            Me.showTimeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("ValidValues")> _
    Public Property ValidValues() As Date()
        Get
            Return Me.validValuesField
        End Get
        Set(ByVal value As Date())
            Me.validValuesField = value
        End Set
    End Property

    ''' <summary>
    ''' A Nothing entry is written as an xsi:nil element, which keeps its index. Nothing here checks
    ''' that the entries appear in ValidValues.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Values", IsNullable:=True)> _
    Public Property Values() As System.Nullable(Of Date)()
        Get
            Return Me.valuesField
        End Get
        Set(ByVal value As System.Nullable(Of Date)())
            Me.valuesField = value
        End Set
    End Property
End Class

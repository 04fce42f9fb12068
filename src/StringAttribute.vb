' Adds text values, an allowed-value list and optional length settings to the shared attribute
' settings.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class StringAttribute
    Inherits PrimitiveAttribute

    ''' <summary>
    ''' DisplayLength and MaxLength are written as xsi:nil when Nothing. The setters do not check
    ''' that either is positive or that DisplayLength fits within MaxLength.
    ''' </summary>
    Private displayLengthField As System.Nullable(Of Integer)

    Private maxLengthField As System.Nullable(Of Integer)

    Private validValuesField() As String

    Private valuesField() As String

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property DisplayLength() As System.Nullable(Of Integer)
        Get
            Return Me.displayLengthField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.displayLengthField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property MaxLength() As System.Nullable(Of Integer)
        Get
            Return Me.maxLengthField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.maxLengthField = value
        End Set
    End Property

    ''' <summary>
    ''' Not nullable, so a Nothing entry is dropped on write rather than kept as a nil element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ValidValues")> _
    Public Property ValidValues() As String()
        Get
            Return Me.validValuesField
        End Get
        Set(ByVal value As String())
            Me.validValuesField = value
        End Set
    End Property

    ''' <summary>
    ''' Length is not enforced: a Values entry longer than MaxLength is stored and written
    ''' unchanged. A Nothing entry is skipped on write because the element is not nullable; for
    ''' example, {"a", Nothing} sends one element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Values")> _
    Public Property Values() As String()
        Get
            Return Me.valuesField
        End Get
        Set(ByVal value As String())
            Me.valuesField = value
        End Set
    End Property
End Class

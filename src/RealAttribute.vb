' Adds Double values and a list of allowed Doubles to the shared attribute settings.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class RealAttribute
    Inherits PrimitiveAttribute

    ''' <summary>
    ''' Non-nullable Doubles, so every entry has a value. The entries are not checked against each
    ''' other or against Values.
    ''' </summary>
    Private validValuesField() As Double

    Private valuesField() As System.Nullable(Of Double)

    <System.Xml.Serialization.XmlElementAttribute("ValidValues")> _
    Public Property ValidValues() As Double()
        Get
            Return Me.validValuesField
        End Get
        Set(ByVal value As Double())
            Me.validValuesField = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing entries are written as xsi:nil and keep their index; for example, {1.5, Nothing}
    ''' writes two elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Values", IsNullable:=True)> _
    Public Property Values() As System.Nullable(Of Double)()
        Get
            Return Me.valuesField
        End Get
        Set(ByVal value As System.Nullable(Of Double)())
            Me.valuesField = value
        End Set
    End Property
End Class

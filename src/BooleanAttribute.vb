' Adds a list of nullable Boolean values to the shared attribute settings.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class BooleanAttribute
    Inherits PrimitiveAttribute

    Private valuesField() As System.Nullable(Of Boolean)

    ''' <summary>
    ''' IsNullable applies to the entries: a Nothing entry is written as an xsi:nil "Values"
    ''' element, so its position in the list survives a round trip.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Values", IsNullable:=True)> _
    Public Property Values() As System.Nullable(Of Boolean)()
        Get
            Return Me.valuesField
        End Get
        Set(ByVal value As System.Nullable(Of Boolean)())
            Me.valuesField = value
        End Set
    End Property
End Class

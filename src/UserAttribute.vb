' Adds integer values, a list of allowed integers and an optional AllowGroups flag to the shared
' attribute settings.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class UserAttribute
    Inherits PrimitiveAttribute

    ''' <summary>
    ''' Written as xsi:nil when Nothing, so an unset flag differs from False.
    ''' </summary>
    Private allowGroupsField As System.Nullable(Of Boolean)

    ''' <summary>
    ''' Plain Integers, written as repeated "ValidValues" elements, so no entry can be Nothing.
    ''' </summary>
    Private validValuesField() As Integer

    Private valuesField() As System.Nullable(Of Integer)

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property AllowGroups() As System.Nullable(Of Boolean)
        Get
            Return Me.allowGroupsField
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            Me.allowGroupsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("ValidValues")> _
    Public Property ValidValues() As Integer()
        Get
            Return Me.validValuesField
        End Get
        Set(ByVal value As Integer())
            Me.validValuesField = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing entries are written as xsi:nil and keep their position. No check confirms that the
    ''' entries appear in ValidValues.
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

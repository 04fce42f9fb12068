' Adds integer values and a list of allowed integers to the shared attribute settings.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class IntegerAttribute
    Inherits PrimitiveAttribute

    ''' <summary>
    ''' Written flat as repeated "ValidValues" elements. The entries are plain Integers and cannot
    ''' be Nothing.
    ''' </summary>
    Private validValuesField() As Integer

    Private valuesField() As System.Nullable(Of Integer)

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
    ''' Entries may be Nothing and are then written as xsi:nil, so {1, Nothing, 3} stays three
    ''' elements. No check ties the entries to ValidValues.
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

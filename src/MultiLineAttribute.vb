' Adds text values, plus optional Columns and Rows sizes, to the shared attribute settings.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class MultiLineAttribute
    Inherits PrimitiveAttribute

    ''' <summary>
    ''' Columns and Rows are written as xsi:nil when Nothing. The setters accept any Integer,
    ''' including zero or negative.
    ''' </summary>
    Private columnsField As System.Nullable(Of Integer)

    Private rowsField As System.Nullable(Of Integer)

    Private valuesField() As String

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Columns() As System.Nullable(Of Integer)
        Get
            Return Me.columnsField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.columnsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Rows() As System.Nullable(Of Integer)
        Get
            Return Me.rowsField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.rowsField = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the nullable value arrays of sibling classes, this one is not nullable. A Nothing
    ''' string entry is therefore skipped when written and later entries move up one place; for
    ''' example, {"a", Nothing, "c"} goes out as two elements.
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

' Carries the state of a chunked operation as three values: an optional chunk size, an optional
' context ID and a Finished flag. It differs from its neighbours in two ways: its XmlType uses a
' different namespace URN, and it derives from ServiceDataObject1 rather than ServiceDataObject.
' It is also not among the types listed in ServiceDataObject's XmlInclude attributes.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:Core.service.livelink.opentext.com")> _
Public Class ChunkedOperationContext
    Inherits ServiceDataObject1

    Private chunkSizeField As System.Nullable(Of Integer)

    Private contextIDField As System.Nullable(Of Integer)

    ''' <summary>
    ''' Always written, defaulting to False. The class never derives it from the other two fields.
    ''' </summary>
    Private finishedField As Boolean

    ''' <summary>
    ''' ChunkSize and ContextID are written as xsi:nil when Nothing, so an explicit absence is
    ''' distinguishable from 0.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ChunkSize() As System.Nullable(Of Integer)
        Get
            Return Me.chunkSizeField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.chunkSizeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property ContextID() As System.Nullable(Of Integer)
        Get
            Return Me.contextIDField
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            Me.contextIDField = value
        End Set
    End Property

    Public Property Finished() As Boolean
        Get
            Return Me.finishedField
        End Get
        Set(ByVal value As Boolean)
            Me.finishedField = value
        End Set
    End Property
End Class

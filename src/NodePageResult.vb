' Returns one page of nodes together with its page number, the total page count and a PageContext
' string. The class keeps no relation between these values. For example, it does not check that
' PageNumber lies within NumberOfPages, or that Nodes is non-empty.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class NodePageResult
    Inherits ServiceDataObject

    Private nodesField() As Node

    Private numberOfPagesField As Integer

    ''' <summary>
    ''' An opaque string stored and sent as is. Nothing omits the element.
    ''' </summary>
    Private pageContextField As String

    Private pageNumberField As Integer

    ''' <summary>
    ''' A flat array of "Nodes" elements, each carrying its own full Node data. Nothing and an empty
    ''' array both write no elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Nodes")> _
    Public Property Nodes() As Node()
        Get
            Return Me.nodesField
        End Get
        Set(ByVal value As Node())
            Me.nodesField = value
        End Set
    End Property

    ''' <summary>
    ''' NumberOfPages and PageNumber are plain Integers, always written and 0 when unset.
    ''' </summary>
    Public Property NumberOfPages() As Integer
        Get
            Return Me.numberOfPagesField
        End Get
        Set(ByVal value As Integer)
            Me.numberOfPagesField = value
        End Set
    End Property

    Public Property PageContext() As String
        Get
            Return Me.pageContextField
        End Get
        Set(ByVal value As String)
            Me.pageContextField = value
        End Set
    End Property

    Public Property PageNumber() As Integer
        Get
            Return Me.pageNumberField
        End Get
        Set(ByVal value As Integer)
            Me.pageNumberField = value
        End Set
    End Property
End Class

' Reports the outcome of an operation as counts of upgraded and skipped items, together with a
' ChunkedOperationContext.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class CategoryItemsUpgradeInfo
    Inherits ServiceDataObject

    ''' <summary>
    ''' Refers to a type declared in a different XML namespace. With no IsNullable, a Nothing
    ''' context is left out of the output.
    ''' </summary>
    Private contextField As ChunkedOperationContext

    ''' <summary>
    ''' Both counts are plain Integers, always written and 0 when unset. Nothing here keeps them in
    ''' any relation to each other.
    ''' </summary>
    Private skippedCountField As Integer

    Private upgradedCountField As Integer

    Public Property Context() As ChunkedOperationContext
        Get
            Return Me.contextField
        End Get
        Set(ByVal value As ChunkedOperationContext)
            Me.contextField = value
        End Set
    End Property

    Public Property SkippedCount() As Integer
        Get
            Return Me.skippedCountField
        End Get
        Set(ByVal value As Integer)
            Me.skippedCountField = value
        End Set
    End Property

    Public Property UpgradedCount() As Integer
        Get
            Return Me.upgradedCountField
        End Get
        Set(ByVal value As Integer)
            Me.upgradedCountField = value
        End Set
    End Property
End Class

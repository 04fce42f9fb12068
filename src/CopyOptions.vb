' Groups the option flags for a copy: five Booleans and an AttributeSourceType choice. None of
' these members is nullable and there are no companion Specified fields, so every option is always
' written. An option the caller never sets goes out as False or as the enum's zero value.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class CopyOptions
    Inherits ServiceDataObject

    Private addVersionField As Boolean

    ''' <summary>
    ''' Serialized by XmlSerializer as the name of its enum member rather than its number.
    ''' </summary>
    Private attrSourceTypeField As AttributeSourceType

    Private copyCurrentField As Boolean

    ''' <summary>
    ''' Each Boolean defaults to False on a new instance, so a caller who wants True must set it
    ''' explicitly.
    ''' </summary>
    Private currentUserAsOwnerField As Boolean

    Private keepReservedStateField As Boolean

    Private keepVersionLocksField As Boolean

    Public Property AddVersion() As Boolean
        Get
            Return Me.addVersionField
        End Get
        Set(ByVal value As Boolean)
            Me.addVersionField = value
        End Set
    End Property

    Public Property AttrSourceType() As AttributeSourceType
        Get
            Return Me.attrSourceTypeField
        End Get
        Set(ByVal value As AttributeSourceType)
            Me.attrSourceTypeField = value
        End Set
    End Property

    Public Property CopyCurrent() As Boolean
        Get
            Return Me.copyCurrentField
        End Get
        Set(ByVal value As Boolean)
            Me.copyCurrentField = value
        End Set
    End Property

    Public Property CurrentUserAsOwner() As Boolean
        Get
            Return Me.currentUserAsOwnerField
        End Get
        Set(ByVal value As Boolean)
            Me.currentUserAsOwnerField = value
        End Set
    End Property

    Public Property KeepReservedState() As Boolean
        Get
            Return Me.keepReservedStateField
        End Get
        Set(ByVal value As Boolean)
            Me.keepReservedStateField = value
        End Set
    End Property

    Public Property KeepVersionLocks() As Boolean
        Get
            Return Me.keepVersionLocksField
        End Get
        Set(ByVal value As Boolean)
            Me.keepVersionLocksField = value
        End Set
    End Property
End Class

' Groups the options for a move: two Booleans and an AttributeSourceType. Each is always
' serialized, since none is nullable.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class MoveOptions
    Inherits ServiceDataObject

    Private addVersionField As Boolean

    ''' <summary>
    ''' Same enum type as CopyOptions.AttrSourceType, so both option classes write it the same way,
    ''' by member name.
    ''' </summary>
    Private attrSourceTypeField As AttributeSourceType

    ''' <summary>
    ''' Defaults to False, so only an explicit True changes what is sent.
    ''' </summary>
    Private forceInheritPermissionsField As Boolean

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

    Public Property ForceInheritPermissions() As Boolean
        Get
            Return Me.forceInheritPermissionsField
        End Get
        Set(ByVal value As Boolean)
            Me.forceInheritPermissionsField = value
        End Set
    End Property
End Class

' Holds the fields of a compound-document release: identifiers, a comment and a name, major and
' minor numbers, and lock details. Every property only stores its value, so the object is filled
' either by XmlSerializer when reading XML or by the caller before writing. Only LockedDate can be
' sent as nil; the Integer fields always go out, and an unset field goes out as 0.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class CompoundDocRelease
    Inherits ServiceDataObject

    Private commentField As String

    Private compoundDocIDField As Integer

    ''' <summary>
    ''' Locked is an Integer rather than a Boolean, so any value is accepted and written as is. The
    ''' class does not tie it to LockedBy or LockedDate.
    ''' </summary>
    Private lockedField As Integer

    Private lockedByField As Integer

    ''' <summary>
    ''' Nothing is sent as an xsi:nil element rather than omitted.
    ''' </summary>
    Private lockedDateField As System.Nullable(Of Date)

    Private majorField As Integer

    Private minorField As Integer

    Private nameField As String

    Private releaseIDField As Integer

    Public Property Comment() As String
        Get
            Return Me.commentField
        End Get
        Set(ByVal value As String)
            Me.commentField = value
        End Set
    End Property

    Public Property CompoundDocID() As Integer
        Get
            Return Me.compoundDocIDField
        End Get
        Set(ByVal value As Integer)
            Me.compoundDocIDField = value
        End Set
    End Property

    Public Property Locked() As Integer
        Get
            Return Me.lockedField
        End Get
        Set(ByVal value As Integer)
            Me.lockedField = value
        End Set
    End Property

    Public Property LockedBy() As Integer
        Get
            Return Me.lockedByField
        End Get
        Set(ByVal value As Integer)
            Me.lockedByField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property LockedDate() As System.Nullable(Of Date)
        Get
            Return Me.lockedDateField
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.lockedDateField = value
        End Set
    End Property

    ''' <summary>
    ''' Major and Minor are independent Integers that the class neither orders nor bounds; for
    ''' example, Major 2 with Minor 0 is simply two stored numbers.
    ''' </summary>
    Public Property Major() As Integer
        Get
            Return Me.majorField
        End Get
        Set(ByVal value As Integer)
            Me.majorField = value
        End Set
    End Property

    Public Property Minor() As Integer
        Get
            Return Me.minorField
        End Get
        Set(ByVal value As Integer)
            Me.minorField = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    Public Property ReleaseID() As Integer
        Get
            Return Me.releaseIDField
        End Get
        Set(ByVal value As Integer)
            Me.releaseIDField = value
        End Set
    End Property
End Class

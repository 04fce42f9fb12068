' A stand-in for the document management service, not that service: its store, in memory, in
' the library's own types. One user, ID 1000, performs everything. The operations are split by
' area over the Store.*.vb files; each is a public method named and shaped as the client's.
Imports System.Xml.Serialization

Partial Public Class Store
    Friend Const UserID As Integer = 1000

    Friend ReadOnly Nodes As New Dictionary(Of Integer, Node)
    Friend ReadOnly Versions As New Dictionary(Of Integer, List(Of Version))
    ''' <summary>
    ''' The stored contents, by "nodeID/versionNum" for a version and
    ''' "nodeID/versionNum/renditionType" for a rendition.
    ''' </summary>
    Friend ReadOnly Contents As New Dictionary(Of String, Attachment)
    Private ReadOnly roots As New Dictionary(Of String, Integer)
    Private lastID As Integer = 1999

    ''' <summary>
    ''' Runs the operation of that name with the deserialized arguments, one call at a time,
    ''' and audits it when it succeeds.
    ''' </summary>
    Public Function Perform(ByVal name As String, ByVal args() As Object) As Object
        SyncLock Me
            Try
                Dim result As Object = Me.GetType().GetMethod(name).Invoke(Me, args)
                Me.Audit(name, args, result)
                Return result
            Catch ex As Reflection.TargetInvocationException
                Throw ex.InnerException
            End Try
        End SyncLock
    End Function

    Friend Function NewID() As Integer
        Me.lastID += 1
        Return Me.lastID
    End Function

    ''' <summary>
    ''' The stored node, or a fault that names the ID.
    ''' </summary>
    Friend Function Find(ByVal ID As Integer) As Node
        Dim node As Node = Nothing
        If Not Me.Nodes.TryGetValue(ID, node) Then Throw New ArgumentException("Node " & ID & " does not exist.")
        Return node
    End Function

    ''' <summary>
    ''' The children of a container, in Position order.
    ''' </summary>
    Friend Function Children(ByVal parentID As Integer) As List(Of Node)
        Return Me.Nodes.Values.Where(Function(n) n.ParentID = parentID).OrderBy(Function(n) n.Position).ToList()
    End Function

    ''' <summary>
    ''' Faults unless the name is non-empty and no other child of the parent has it.
    ''' </summary>
    Friend Sub CheckName(ByVal parentID As Integer, ByVal name As String, Optional ByVal ownID As Integer = 0)
        If String.IsNullOrEmpty(name) Then Throw New ArgumentException("A name is required.")
        If Me.Children(parentID).Any(Function(n) n.Name = name AndAlso n.ID <> ownID) Then
            Throw New ArgumentException("An item named " & name & " already exists in " & parentID & ".")
        End If
    End Sub

    ''' <summary>
    ''' Stores a new node of that type as the last child of the parent, its flags set for the type.
    ''' </summary>
    Friend Function AddNode(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal type As String, ByVal metadata As Metadata) As Node
        Dim node As Node = Me.Template(parentID, type)
        Me.CheckName(parentID, name)
        node.ID = Me.NewID()
        node.Name = name
        node.Comment = comment
        node.Metadata = metadata
        node.CreateDate = Date.Now
        node.ModifyDate = node.CreateDate
        node.CreatedBy = UserID
        node.Position = Me.Children(parentID).Count
        Me.Nodes(node.ID) = node
        If node.IsVersionable Then Me.Versions(node.ID) = New List(Of Version)
        Return node
    End Function

    ''' <summary>
    ''' An unsaved node (ID 0) of that type under the parent, which must exist unless it is -1,
    ''' the parent of the root volumes.
    ''' </summary>
    Friend Function Template(ByVal parentID As Integer, ByVal type As String) As Node
        If parentID <> -1 Then Me.Find(parentID)
        Dim node As New Node With {.ParentID = parentID, .Type = type, .DisplayType = type}
        node.IsContainer = type = "Folder" OrElse parentID = -1
        node.IsVersionable = type = "Document"
        node.IsReservable = node.IsVersionable
        node.IsReference = type = "Alias"
        Return node
    End Function

    ''' <summary>
    ''' Adds version number n + 1 holding attach: a minor one, or the next major one.
    ''' </summary>
    Friend Function AddVersionOf(ByVal ID As Integer, ByVal metadata As Metadata, ByVal attach As Attachment, ByVal major As Boolean) As Version
        Dim node As Node = Me.Find(ID)
        Dim versions As List(Of Version) = Me.VersionsOf(ID)
        Dim last As Version = versions.LastOrDefault()
        Dim version As New Version With {.NodeID = ID, .Metadata = metadata, .CreateDate = Date.Now, .Owner = UserID}
        version.Number = If(last Is Nothing, 0, last.Number) + 1
        version.ID = version.Number
        version.VerMajor = If(last Is Nothing, 0, last.VerMajor) + If(major, 1, 0)
        version.VerMinor = If(major OrElse last Is Nothing, 0, last.VerMinor + 1)
        version.ModifyDate = version.CreateDate
        If attach IsNot Nothing Then
            version.Filename = attach.FileName
            version.FileDataSize = If(attach.Contents Is Nothing, 0, attach.Contents.LongLength)
        End If
        versions.Add(version)
        Me.Contents(ID & "/" & version.Number) = attach
        node.ModifyDate = version.CreateDate
        Return version
    End Function

    ''' <summary>
    ''' A copy of the stored node as the caller sees it, with its counts, version information
    ''' and permissions filled in.
    ''' </summary>
    Friend Function Present(ByVal node As Node) As Node
        If node Is Nothing Then Return Nothing
        Dim copy As Node = Store.Copy(node)
        If copy.IsContainer Then copy.ContainerInfo = New NodeContainerInfo With {.ChildCount = Me.Children(node.ID).Count}
        Dim versions As List(Of Version) = Nothing
        If Me.Versions.TryGetValue(node.ID, versions) Then
            Dim last As Version = versions.LastOrDefault()
            copy.VersionInfo = New NodeVersionInfo With {.VersionNum = If(last Is Nothing, 0, last.Number), .AdvancedVersionControl = node.VersionInfo IsNot Nothing AndAlso node.VersionInfo.AdvancedVersionControl, .FileDataSize = If(last Is Nothing, 0, last.FileDataSize)}
        End If
        copy.Permissions = Store.AllPermissions()
        Return copy
    End Function

    ''' <summary>
    ''' Every permission, as the one user has on every node.
    ''' </summary>
    Friend Shared Function AllPermissions() As NodePermissions
        Return New NodePermissions With {.AddItemsPermission = True, .DeletePermission = True, .DeleteVersionsPermission = True, .EditAttributesPermission = True, .EditPermissionsPermission = True, .ModifyPermission = True, .ReservePermission = True, .SeeContentsPermission = True, .SeePermission = True}
    End Function

    ''' <summary>
    ''' A deep copy, made by the same serializer that carries the value on the wire.
    ''' </summary>
    Friend Shared Function Copy(Of T)(ByVal value As T) As T
        Dim serializer As New XmlSerializer(GetType(T))
        Dim buffer As New IO.MemoryStream()
        serializer.Serialize(buffer, value)
        buffer.Position = 0
        Return CType(serializer.Deserialize(buffer), T)
    End Function

    Public Function GetRootNode(ByVal rootType As String) As Node
        Dim ID As Integer
        If Not Me.roots.TryGetValue(rootType, ID) Then
            ID = Me.AddNode(-1, rootType, Nothing, rootType, Nothing).ID
            Me.roots(rootType) = ID
        End If
        Return Me.Present(Me.Find(ID))
    End Function

    Public Function GetNode(ByVal ID As Integer) As Node
        Return Me.Present(Me.Find(ID))
    End Function

    Public Function CreateFolder(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal metadata As Metadata) As Node
        Return Me.Present(Me.AddNode(parentID, name, comment, "Folder", metadata))
    End Function

    Public Function CreateDocument(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal advancedVersionControl As Boolean, ByVal metadata As Metadata, ByVal attach As Attachment) As Node
        Dim node As Node = Me.AddNode(parentID, name, comment, "Document", metadata)
        node.VersionInfo = New NodeVersionInfo With {.AdvancedVersionControl = advancedVersionControl}
        Me.AddVersionOf(node.ID, metadata, attach, False)
        Return Me.Present(node)
    End Function

    Public Function ListNodes(ByVal parentID As Integer, ByVal partialData As Boolean) As Node()
        Me.Find(parentID)
        Return Me.Children(parentID).Select(Function(n) Me.Present(n)).Select(
            Function(n)
                If partialData Then
                    n.PartialData = True
                    n.Metadata = Nothing
                    n.VersionInfo = Nothing
                End If
                Return n
            End Function).ToArray()
    End Function

    Public Function GetVersionContents(ByVal ID As Integer, ByVal versionNum As Integer) As Attachment
        Me.Find(ID)
        Dim attach As Attachment = Nothing
        If Not Me.Contents.TryGetValue(ID & "/" & versionNum, attach) Then Throw New ArgumentException("Version " & versionNum & " of node " & ID & " does not exist.")
        Return attach
    End Function
End Class

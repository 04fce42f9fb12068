' A stand-in for the document management service, not that service: the node operations of
' its store (look up, create, list, change, multilingual metadata), computed from what the
' caller sent.
Partial Public Class Store
    ''' <summary>
    ''' The node types that CreateNode accepts.
    ''' </summary>
    Private Shared ReadOnly CreatableTypes() As String = {"Folder", "Document", "URL", "Alias", "Category"}

    Private ReadOnly nodeGuids As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Per node, its multilingual metadata by LanguageCode. Entries are replaced, never changed.
    ''' </summary>
    Private ReadOnly multilingual As New Dictionary(Of Integer, Dictionary(Of String, MultilingualMetadata))

    Public Function GetNodes(ByVal IDs() As Integer) As Node()
        Return IDs.Select(Function(ID) Me.Present(If(Me.Nodes.ContainsKey(ID), Me.Nodes(ID), Nothing))).ToArray()
    End Function

    Public Function GetNodeByName(ByVal parentID As Integer, ByVal name As String) As Node
        Me.Find(parentID)
        Return Me.Present(Me.Children(parentID).FirstOrDefault(Function(n) n.Name = name))
    End Function

    Public Function GetNodeByNickname(ByVal nickname As String) As Node
        Return Me.Present(Me.Nodes.Values.FirstOrDefault(Function(n) Not String.IsNullOrEmpty(n.Nickname) AndAlso n.Nickname = nickname))
    End Function

    Public Function GetNodesByNickname(ByVal nicknames() As String) As Node()
        Return nicknames.Select(Function(nickname) Me.GetNodeByNickname(nickname)).ToArray()
    End Function

    Public Function GetNodeByPath(ByVal rootID As Integer, ByVal pathElements() As String) As Node
        Dim node As Node = Me.Find(rootID)
        For Each name As String In pathElements
            node = Me.Children(node.ID).FirstOrDefault(Function(n) n.Name = name)
            If node Is Nothing Then Return Nothing
        Next
        Return Me.Present(node)
    End Function

    Public Function GetNodeGUID(ByVal nodeID As Integer) As String
        Me.Find(nodeID)
        If Not Me.nodeGuids.ContainsKey(nodeID) Then Me.nodeGuids(nodeID) = Guid.NewGuid().ToString()
        Return Me.nodeGuids(nodeID)
    End Function

    Public Function GetNodeByGUID(ByVal guid As String) As Node
        Dim ID As Integer = Me.nodeGuids.FirstOrDefault(Function(pair) pair.Value = guid).Key
        Return Me.Present(If(Me.Nodes.ContainsKey(ID), Me.Nodes(ID), Nothing))
    End Function

    Public Function GetNodeTemplate(ByVal parentID As Integer, ByVal nodeType As String) As Node
        Return Me.Present(Me.Template(parentID, nodeType))
    End Function

    Public Function GetNodeTypes() As String()
        Return CreatableTypes
    End Function

    Public Function CreateNode(ByVal node As Node) As Node
        Return Me.Present(Me.StoreNode(node))
    End Function

    Public Function CreateNodeAndVersion(ByVal node As Node, ByVal attach As Attachment) As Node
        If Not Me.Template(node.ParentID, node.Type).IsVersionable Then Throw New ArgumentException("A node of type " & node.Type & " has no versions.")
        Dim stored As Node = Me.StoreNode(node)
        Me.AddVersionOf(stored.ID, node.Metadata, attach, False)
        Return Me.Present(stored)
    End Function

    Public Function CreateNodeAndVersionContext(ByVal node As Node) As String
        Me.CheckNewNode(node)
        Return Store.PendingTransfer("CreateNodeAndVersion", node.ParentID, node.Name)
    End Function

    ''' <summary>
    ''' In this stub the comment, advancedVersionControl and metadata arguments are ignored: only
    ''' the parent, the Document type and the free name are checked. The service itself uses those
    ''' arguments for the document it creates.
    ''' </summary>
    Public Function CreateDocumentContext(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal advancedVersionControl As Boolean, ByVal metadata As Metadata) As String
        Me.Template(parentID, "Document")
        Me.CheckName(parentID, name)
        Return Store.PendingTransfer("CreateDocument", parentID, name)
    End Function

    Public Function CreateURL(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal location As String, ByVal metadata As Metadata) As Node
        Dim node As Node = Me.AddNode(parentID, name, comment, "URL", metadata)
        node.Features = {New NodeFeature With {.Name = "Location", .StringValue = location}}
        Return Me.Present(node)
    End Function

    Public Function CreateShortcut(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal sourceID As Integer, ByVal metadata As Metadata) As Node
        Dim source As Node = Me.Find(sourceID)
        Dim node As Node = Me.AddNode(parentID, name, comment, "Alias", metadata)
        node.ReferenceInfo = New NodeReferenceInfo With {.OriginalID = sourceID, .OriginalType = source.Type}
        Return Me.Present(node)
    End Function

    Public Function ListNodesByPage(ByVal parentID As Integer, ByVal pageSpec As NodePageSpecification) As NodePageResult
        Me.Find(parentID)
        Dim found As List(Of Node) = Me.Children(parentID).Where(
            Function(n) (String.IsNullOrEmpty(pageSpec.NameFilter) OrElse n.Name.IndexOf(pageSpec.NameFilter, StringComparison.OrdinalIgnoreCase) >= 0) AndAlso
                (String.IsNullOrEmpty(pageSpec.TypeFilter) OrElse n.Type = pageSpec.TypeFilter) AndAlso
                (n.IsContainer OrElse Not pageSpec.ContainersOnly)).ToList()
        Dim size As Integer = pageSpec.PageSize
        Return New NodePageResult With {
            .Nodes = found.Skip((pageSpec.PageNumber - 1) * size).Take(size).Select(Function(n) Me.Present(n)).ToArray(),
            .NumberOfPages = (found.Count + size - 1) \ size,
            .PageNumber = pageSpec.PageNumber}
    End Function

    Public Function GetNodesInContainer(ByVal containerID As Integer, ByVal options As GetNodesInContainerOptions) As Node()
        Me.Find(containerID)
        Dim found As New List(Of Node)
        Dim level As List(Of Node) = Me.Children(containerID)
        For depth As Integer = 1 To options.MaxDepth
            found.AddRange(level)
            level = level.SelectMany(Function(n) Me.Children(n.ID)).ToList()
        Next
        Return found.Take(options.MaxResults).Select(Function(n) Me.Present(n)).ToArray()
    End Function

    Public Function ListReferences(ByVal ID As Integer) As Node()
        Me.Find(ID)
        Return Me.Nodes.Values.Where(Function(n) n.ReferenceInfo IsNot Nothing AndAlso n.ReferenceInfo.OriginalID = ID).Select(Function(n) Me.Present(n)).ToArray()
    End Function

    Public Sub UpdateNode(ByVal node As Node)
        Dim stored As Node = Me.Find(node.ID)
        Me.CheckName(stored.ParentID, node.Name, stored.ID)
        stored.Name = node.Name
        stored.Comment = node.Comment
        stored.Nickname = node.Nickname
        stored.Metadata = node.Metadata
        stored.ModifyDate = Date.Now
    End Sub

    Public Sub RenameNode(ByVal ID As Integer, ByVal newName As String)
        Dim node As Node = Me.Find(ID)
        Me.CheckName(node.ParentID, newName, ID)
        node.Name = newName
        node.ModifyDate = Date.Now
    End Sub

    Public Sub RepositionNode(ByVal ID As Integer, ByVal position As Integer)
        Dim node As Node = Me.Find(ID)
        Dim siblings As List(Of Node) = Me.Children(node.ParentID)
        siblings.Remove(node)
        siblings.Insert(Math.Max(0, Math.Min(position, siblings.Count)), node)
        For i As Integer = 0 To siblings.Count - 1
            siblings(i).Position = i
        Next
    End Sub

    Public Sub RearrangeNodes(ByVal ID As Integer, ByVal positions() As NodePosition)
        Me.Find(ID)
        Dim children As List(Of Node) = Me.Children(ID)
        For Each position As NodePosition In positions
            Dim child As Node = children.FirstOrDefault(Function(n) n.ID = position.NodeID)
            If child Is Nothing Then Throw New ArgumentException("Node " & position.NodeID & " is not in container " & ID & ".")
            child.Position = position.Position
        Next
    End Sub

    Public Sub ReserveNode(ByVal ID As Integer, ByVal userID As Integer?)
        Dim node As Node = Me.Find(ID)
        If node.ReservationInfo IsNot Nothing Then Throw New ArgumentException("Node " & ID & " is already reserved by " & node.ReservationInfo.ReservedBy & ".")
        node.ReservationInfo = New NodeReservationInfo With {.Reserved = True, .ReservedBy = If(userID, Store.UserID), .ReservedDate = Date.Now}
    End Sub

    Public Sub UnreserveNode(ByVal ID As Integer)
        Dim node As Node = Me.Find(ID)
        If node.ReservationInfo Is Nothing Then Throw New ArgumentException("Node " & ID & " is not reserved.")
        node.ReservationInfo = Nothing
    End Sub

    Public Function CopyNode(ByVal ID As Integer, ByVal parentID As Integer, ByVal newName As String, ByVal copyOptions As CopyOptions) As Node
        Dim source As Node = Me.Find(ID)
        If Me.IsWithin(parentID, ID) Then Throw New ArgumentException("Node " & ID & " cannot be copied under itself.")
        Dim current As Boolean = copyOptions IsNot Nothing AndAlso copyOptions.CopyCurrent
        Return Me.Present(Me.CopyTree(source, parentID, If(String.IsNullOrEmpty(newName), source.Name, newName), current))
    End Function

    ''' <summary>
    ''' In this stub moveOptions is ignored, and only the parent, the new name and the position
    ''' change. The service applies the options passed with the move.
    ''' </summary>
    Public Sub MoveNode(ByVal ID As Integer, ByVal parentID As Integer, ByVal newName As String, ByVal moveOptions As MoveOptions)
        Dim node As Node = Me.Find(ID)
        Me.Find(parentID)
        If Me.IsWithin(parentID, ID) Then Throw New ArgumentException("Node " & ID & " cannot be moved under itself.")
        Dim name As String = If(String.IsNullOrEmpty(newName), node.Name, newName)
        Me.CheckName(parentID, name, ID)
        If node.ParentID <> parentID Then node.Position = Me.Children(parentID).Count
        node.ParentID = parentID
        node.Name = name
        node.ModifyDate = Date.Now
    End Sub

    Public Sub DeleteNode(ByVal ID As Integer)
        Me.Find(ID)
        Dim doomed As New List(Of Integer) From {ID}
        Dim i As Integer = 0
        While i < doomed.Count
            doomed.AddRange(Me.Children(doomed(i)).Select(Function(n) n.ID))
            i += 1
        End While
        For Each gone As Integer In doomed
            Me.Nodes.Remove(gone)
            Me.Versions.Remove(gone)
            Me.nodeGuids.Remove(gone)
            Me.multilingual.Remove(gone)
            For Each key As String In Me.Contents.Keys.Where(Function(k) k.StartsWith(gone & "/")).ToList()
                Me.Contents.Remove(key)
            Next
        Next
    End Sub

    Public Sub UpdateMultilingualMetadata(ByVal nodeID As Integer, ByVal metadata() As MultilingualMetadata)
        Dim languages As Dictionary(Of String, MultilingualMetadata) = Me.MultilingualOf(nodeID)
        For Each entry As MultilingualMetadata In metadata
            languages(entry.LanguageCode) = entry
        Next
    End Sub

    Public Function GetAllMultilingualMetadata(ByVal nodeID As Integer) As MultilingualMetadata()
        Return Me.MultilingualOf(nodeID).Values.ToArray()
    End Function

    Public Function GetMultilingualMetadata(ByVal nodeID As Integer, ByVal languageCodes() As String) As MultilingualMetadata()
        Dim languages As Dictionary(Of String, MultilingualMetadata) = Me.MultilingualOf(nodeID)
        Return languageCodes.Where(Function(code) code IsNot Nothing AndAlso languages.ContainsKey(code)).Select(Function(code) languages(code)).ToArray()
    End Function

    ''' <summary>
    ''' Faults unless CreateNode would store the node: a type it accepts, an existing parent and
    ''' a free name.
    ''' </summary>
    Private Sub CheckNewNode(ByVal node As Node)
        If Not CreatableTypes.Contains(node.Type) Then Throw New ArgumentException("Node type " & node.Type & " is not one that CreateNode accepts.")
        Me.Template(node.ParentID, node.Type)
        Me.CheckName(node.ParentID, node.Name)
    End Sub

    ''' <summary>
    ''' Stores the node the caller sent: its place, name, comment, metadata, nickname, features
    ''' and version control, with the flags of its type.
    ''' </summary>
    Private Function StoreNode(ByVal node As Node) As Node
        Me.CheckNewNode(node)
        Dim stored As Node = Me.AddNode(node.ParentID, node.Name, node.Comment, node.Type, node.Metadata)
        stored.Nickname = node.Nickname
        stored.Features = node.Features
        If node.VersionInfo IsNot Nothing Then stored.VersionInfo = New NodeVersionInfo With {.AdvancedVersionControl = node.VersionInfo.AdvancedVersionControl}
        Return stored
    End Function

    ''' <summary>
    ''' Whether the node ID is ancestorID or lies below it.
    ''' </summary>
    Private Function IsWithin(ByVal ID As Integer, ByVal ancestorID As Integer) As Boolean
        Dim node As Node = Nothing
        While Me.Nodes.TryGetValue(ID, node)
            If ID = ancestorID Then Return True
            ID = node.ParentID
        End While
        Return False
    End Function

    ''' <summary>
    ''' Copies the node under the parent with that name, with its versions and their contents
    ''' (only the newest when current), and its children the same way.
    ''' </summary>
    Private Function CopyTree(ByVal source As Node, ByVal parentID As Integer, ByVal name As String, ByVal current As Boolean) As Node
        Dim copy As Node = Me.AddNode(parentID, name, source.Comment, source.Type, Store.Copy(source.Metadata))
        copy.Features = Store.Copy(source.Features)
        copy.ReferenceInfo = Store.Copy(source.ReferenceInfo)
        copy.VersionInfo = Store.Copy(source.VersionInfo)
        Dim versions As List(Of Version) = Nothing
        If Me.Versions.TryGetValue(source.ID, versions) Then
            For Each version As Version In versions.Skip(If(current, versions.Count - 1, 0))
                Dim versionCopy As Version = Store.Copy(version)
                versionCopy.NodeID = copy.ID
                Me.Versions(copy.ID).Add(versionCopy)
                Dim attach As Attachment = Nothing
                If Me.Contents.TryGetValue(source.ID & "/" & version.Number, attach) Then Me.Contents(copy.ID & "/" & version.Number) = Store.Copy(attach)
            Next
        End If
        For Each child As Node In Me.Children(source.ID)
            Me.CopyTree(child, copy.ID, child.Name, current)
        Next
        Return copy
    End Function

    ''' <summary>
    ''' The multilingual metadata of the node, made empty on first use.
    ''' </summary>
    Private Function MultilingualOf(ByVal nodeID As Integer) As Dictionary(Of String, MultilingualMetadata)
        Me.Find(nodeID)
        If Not Me.multilingual.ContainsKey(nodeID) Then Me.multilingual(nodeID) = New Dictionary(Of String, MultilingualMetadata)
        Return Me.multilingual(nodeID)
    End Function
End Class

Imports System.Web.Services.Protocols

''' <summary>
''' The node operations (look up, create, list, change, multilingual metadata), each on a
''' folder of its own, and the faults of their rules: name clashes, missing IDs, a second
''' reservation.
''' </summary>
<Collection("service")>
Public Class NodeTests
    Private ReadOnly service As ServiceFixture

    Public Sub New(ByVal service As ServiceFixture)
        Me.service = service
    End Sub

    ''' <summary>
    ''' Each document's content is its own name in UTF-8, so reading version 1 back shows which
    ''' document a copy came from.
    ''' </summary>
    Private Shared Function Doc(ByVal client As DocumentManagement, ByVal parentID As Integer, ByVal name As String) As Node
        Return client.CreateDocument(parentID, name, Nothing, False, Nothing, New Attachment With {.FileName = name, .Contents = System.Text.Encoding.UTF8.GetBytes(name)})
    End Function

    <Fact>
    Public Sub GetNodesPutsNothingWhereAnIDIsMissing()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim a As Node = client.CreateFolder(folder.ID, "a", Nothing, Nothing)
        ' Answers keep the order of the requested IDs, with Nothing at the index of the missing
        ' one instead of a fault.
        Dim found() As Node = client.GetNodes(New Integer() {a.ID, 99999999, folder.ID})
        Assert.Equal("a", found(0).Name)
        Assert.Null(found(1))
        Assert.Equal(folder.Name, found(2).Name)
    End Sub

    <Fact>
    Public Sub GetNodeByNameFindsTheChild()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim a As Node = client.CreateFolder(folder.ID, "a", Nothing, Nothing)
        Assert.Equal(a.ID, client.GetNodeByName(folder.ID, "a").ID)
        ' A name with no match under the parent answers Nothing; only a missing parent faults, as
        ' MissingIDsFault expects.
        Assert.Null(client.GetNodeByName(folder.ID, "b"))
    End Sub

    <Fact>
    Public Sub GetNodeByNicknameFindsWhatUpdateNodeSet()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        ' Node IDs never repeat within a running store, since NewID only counts up, so a nickname
        ' built from one cannot clash with another test's.
        Dim nickname As String = "nick" & folder.ID
        folder.Nickname = nickname
        client.UpdateNode(folder)
        ' The nickname set through UpdateNode is what the lookup finds; an unused nickname answers
        ' Nothing.
        Assert.Equal(folder.ID, client.GetNodeByNickname(nickname).ID)
        Assert.Null(client.GetNodeByNickname("no such nickname"))
    End Sub

    <Fact>
    Public Sub GetNodesByNicknamePutsNothingWhereNoneMatches()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        folder.Nickname = "many" & folder.ID
        client.UpdateNode(folder)
        ' As with GetNodes, answers line up with the request, with Nothing for a nickname no node
        ' has.
        Dim found() As Node = client.GetNodesByNickname(New String() {"no such nickname", folder.Nickname})
        Assert.Null(found(0))
        Assert.Equal(folder.ID, found(1).ID)
    End Sub

    <Fact>
    Public Sub GetNodeByPathWalksNamesFromTheRoot()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim a As Node = client.CreateFolder(folder.ID, "a", Nothing, Nothing)
        Dim b As Node = Doc(client, a.ID, "b.txt")
        Dim root As Node = client.GetRootNode("EnterpriseWS")
        ' The path is a list of names walked down from the given node, one level each: the folder,
        ' then a, then b.txt; skipping a level finds nothing, so the second call answers Nothing.
        Assert.Equal(b.ID, client.GetNodeByPath(root.ID, New String() {folder.Name, "a", "b.txt"}).ID)
        Assert.Null(client.GetNodeByPath(root.ID, New String() {folder.Name, "b.txt"}))
    End Sub

    <Fact>
    Public Sub GetNodeGUIDAndGetNodeByGUID()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim guid As String = client.GetNodeGUID(folder.ID)
        ' The GUID stays the same for one node and differs between nodes; the reverse lookup finds
        ' the node, and an unknown GUID answers Nothing.
        Assert.Equal(guid, client.GetNodeGUID(folder.ID))
        Assert.NotEqual(guid, client.GetNodeGUID(client.CreateFolder(folder.ID, "a", Nothing, Nothing).ID))
        Assert.Equal(folder.ID, client.GetNodeByGUID(guid).ID)
        Assert.Null(client.GetNodeByGUID(System.Guid.NewGuid().ToString()))
    End Sub

    <Fact>
    Public Sub GetNodeTemplateIsAnUnsavedNodeOfTheType()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim template As Node = client.GetNodeTemplate(folder.ID, "Document")
        ' A template as Store.Template builds it is never stored: ID 0, flags from the type (a
        ' Document is versionable, and not a container because its parent is not -1), and the
        ' folder keeps 0 children.
        Assert.Equal(0, template.ID)
        Assert.Equal(folder.ID, template.ParentID)
        Assert.Equal("Document", template.Type)
        Assert.True(template.IsVersionable)
        Assert.False(template.IsContainer)
        Assert.Equal(0, client.GetNode(folder.ID).ContainerInfo.ChildCount)
    End Sub

    <Fact>
    Public Sub GetNodeTypesListsWhatCreateNodeAccepts()
        Dim client As DocumentManagement = Me.service.Client()
        ' The order of the type names is part of what is expected.
        Assert.Equal(New String() {"Folder", "Document", "URL", "Alias", "Category"}, client.GetNodeTypes())
    End Sub

    <Fact>
    Public Sub CreateNodeStoresTheTemplateFilledIn()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim template As Node = client.GetNodeTemplate(folder.ID, "Folder")
        template.Name = "made"
        template.Comment = "from a template"
        template.Nickname = "made" & folder.ID
        Dim made As Node = client.CreateNode(template)
        ' Stored IDs come from NewID, which counts up from 1999, so any stored node has an ID of
        ' 2000 or more, where the template had 0.
        Assert.True(made.ID >= 2000)
        Assert.True(made.IsContainer)
        Assert.Equal("from a template", client.GetNode(made.ID).Comment)
        ' The nickname written on the template is kept on the stored node.
        Assert.Equal(made.ID, client.GetNodeByNickname(template.Nickname).ID)
    End Sub

    <Fact>
    Public Sub CreateNodeAndVersionHoldsTheAttachment()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim template As Node = client.GetNodeTemplate(folder.ID, "Document")
        template.Name = "v.txt"
        Dim bytes() As Byte = {1, 2, 3}
        Dim made As Node = client.CreateNodeAndVersion(template, New Attachment With {.FileName = "v.txt", .Contents = bytes})
        ' The version is number 1, and its size is the attachment's length: 3 bytes give
        ' FileDataSize 3.
        Assert.Equal(1, made.VersionInfo.VersionNum)
        Assert.Equal(3L, made.VersionInfo.FileDataSize)
        Assert.Equal(bytes, client.GetVersionContents(made.ID, 1).Contents)
    End Sub

    <Fact>
    Public Sub CreateNodeAndVersionContextIsNewEachCall()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim template As Node = client.GetNodeTemplate(folder.ID, "Document")
        template.Name = "later.txt"
        Dim context As String = client.CreateNodeAndVersionContext(template)
        ' A context is a non-empty string, new on each call, and making one stores nothing: the
        ' folder still has 0 children.
        Assert.False(String.IsNullOrEmpty(context))
        Assert.NotEqual(context, client.CreateNodeAndVersionContext(template))
        Assert.Equal(0, client.GetNode(folder.ID).ContainerInfo.ChildCount)
    End Sub

    <Fact>
    Public Sub CreateDocumentContextIsNewEachCall()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        ' The same holds for documents: asking for a context creates no node.
        Dim context As String = client.CreateDocumentContext(folder.ID, "later.txt", Nothing, False, Nothing)
        Assert.False(String.IsNullOrEmpty(context))
        Assert.NotEqual(context, client.CreateDocumentContext(folder.ID, "later.txt", Nothing, False, Nothing))
        Assert.Equal(0, client.GetNode(folder.ID).ContainerInfo.ChildCount)
    End Sub

    <Fact>
    Public Sub CreateURLKeepsTheLocation()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim url As Node = client.CreateURL(folder.ID, "site", "a link", "http://example.invalid/", Nothing)
        Assert.Equal("URL", url.Type)
        ' The link's address is kept as the node's single feature, named Location, with the
        ' address as its string value.
        Dim location As NodeFeature = client.GetNode(url.ID).Features.Single()
        Assert.Equal("Location", location.Name)
        Assert.Equal("http://example.invalid/", location.StringValue)
    End Sub

    <Fact>
    Public Sub CreateShortcutRefersToTheSource()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim source As Node = Doc(client, folder.ID, "s.txt")
        Dim shortcut As Node = client.CreateShortcut(folder.ID, "to s", Nothing, source.ID, Nothing)
        ' Alias is the type that Store.Template marks as a reference; the reference info names the
        ' source's ID and type.
        Assert.Equal("Alias", shortcut.Type)
        Assert.True(shortcut.IsReference)
        Assert.Equal(source.ID, shortcut.ReferenceInfo.OriginalID)
        Assert.Equal("Document", shortcut.ReferenceInfo.OriginalType)
    End Sub

    <Fact>
    Public Sub ListNodesByPageFiltersAndCutsPages()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        ' Four folders match "report" when case is ignored (Report 1, report 2, REPORT 3,
        ' Reports); notes does not, and report.txt is a document, left out by ContainersOnly.
        For Each name As String In {"Report 1", "notes", "report 2", "REPORT 3", "Reports"}
            client.CreateFolder(folder.ID, name, Nothing, Nothing)
        Next
        Doc(client, folder.ID, "report.txt")
        ' Four matches at three per page make 2 pages; pages count from 1, so page 2 holds only
        ' the fourth match, Reports.
        Dim page As NodePageResult = client.ListNodesByPage(folder.ID, New NodePageSpecification With {.NameFilter = "report", .ContainersOnly = True, .PageSize = 3, .PageNumber = 2})
        Assert.Equal(2, page.NumberOfPages)
        Assert.Equal(2, page.PageNumber)
        Assert.Equal(New String() {"Reports"}, page.Nodes.Select(Function(n) n.Name).ToArray())
    End Sub

    <Fact>
    Public Sub GetNodesInContainerStopsAtDepthAndCount()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim a As Node = client.CreateFolder(folder.ID, "a", Nothing, Nothing)
        Dim b As Node = client.CreateFolder(a.ID, "b", Nothing, Nothing)
        client.CreateFolder(b.ID, "c", Nothing, Nothing)
        client.CreateFolder(folder.ID, "d", Nothing, Nothing)
        Dim found() As Node = client.GetNodesInContainer(folder.ID, New GetNodesInContainerOptions With {.MaxDepth = 2, .MaxResults = 10})
        ' Results come level by level: a and d at depth 1 before b at depth 2, while c, at depth
        ' 3, lies past MaxDepth 2.
        Assert.Equal(New String() {"a", "d", "b"}, found.Select(Function(n) n.Name).ToArray())
        ' With depth 3 all four folders are in reach, but MaxResults 2 stops the list at 2.
        Assert.Equal(2, client.GetNodesInContainer(folder.ID, New GetNodesInContainerOptions With {.MaxDepth = 3, .MaxResults = 2}).Length)
    End Sub

    <Fact>
    Public Sub ListReferencesFindsTheShortcuts()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim source As Node = Doc(client, folder.ID, "s.txt")
        Dim shortcut As Node = client.CreateShortcut(folder.ID, "to s", Nothing, source.ID, Nothing)
        ' This shortcut points at the folder, not at the source, so it must not be listed.
        client.CreateShortcut(folder.ID, "to folder", Nothing, folder.ID, Nothing)
        Assert.Equal(New Integer() {shortcut.ID}, client.ListReferences(source.ID).Select(Function(n) n.ID).ToArray())
    End Sub

    <Fact>
    Public Sub UpdateNodeStoresNameCommentAndNickname()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim node As Node = Doc(client, folder.ID, "old.txt")
        node.Name = "new.txt"
        node.Comment = "changed"
        node.Nickname = "updated" & node.ID
        ' UpdateNode takes the whole node as sent; the three changed fields are stored and read
        ' back.
        client.UpdateNode(node)
        Dim stored As Node = client.GetNode(node.ID)
        Assert.Equal("new.txt", stored.Name)
        Assert.Equal("changed", stored.Comment)
        Assert.Equal(node.Nickname, stored.Nickname)
    End Sub

    <Fact>
    Public Sub RenameNodeChangesTheName()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim node As Node = client.CreateFolder(folder.ID, "before", Nothing, Nothing)
        client.RenameNode(node.ID, "after")
        Assert.Equal("after", client.GetNode(node.ID).Name)
    End Sub

    <Fact>
    Public Sub RepositionNodeMovesAndRenumbers()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        For Each name As String In {"a", "b", "c"}
            ' Each new child gets as its Position the number of children before it, so a, b and c
            ' start at 0, 1 and 2.
            client.CreateFolder(folder.ID, name, Nothing, Nothing)
        Next
        client.RepositionNode(client.GetNodeByName(folder.ID, "c").ID, 0)
        Dim listed() As Node = client.ListNodes(folder.ID, False)
        Assert.Equal(New String() {"c", "a", "b"}, listed.Select(Function(n) n.Name).ToArray())
        ' Moving c to 0 pushes a and b down by one, and the positions stay dense: 0, 1, 2, with no
        ' gap or duplicate.
        Assert.Equal(New Integer?() {0, 1, 2}, listed.Select(Function(n) n.Position).ToArray())
    End Sub

    <Fact>
    Public Sub RearrangeNodesSetsThePositions()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim a As Node = client.CreateFolder(folder.ID, "a", Nothing, Nothing)
        Dim b As Node = client.CreateFolder(folder.ID, "b", Nothing, Nothing)
        ' The positions are kept as given, 5 and 4; the listing sorts by Position, so b comes
        ' before a.
        client.RearrangeNodes(folder.ID, New NodePosition() {New NodePosition With {.NodeID = a.ID, .Position = 5}, New NodePosition With {.NodeID = b.ID, .Position = 4}})
        Assert.Equal(New String() {"b", "a"}, client.ListNodes(folder.ID, False).Select(Function(n) n.Name).ToArray())
    End Sub

    <Fact>
    Public Sub ReserveAndUnreserveNode()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim node As Node = Doc(client, folder.ID, "r.txt")
        client.ReserveNode(node.ID, Nothing)
        Dim reservation As NodeReservationInfo = client.GetNode(node.ID).ReservationInfo
        Assert.True(reservation.Reserved)
        ' Reserving with Nothing as the user records 1000, the one user the store acts as.
        Assert.Equal(1000, reservation.ReservedBy)
        client.UnreserveNode(node.ID)
        ' Unreserving removes the reservation info altogether rather than setting Reserved to
        ' False.
        Assert.Null(client.GetNode(node.ID).ReservationInfo)
        client.ReserveNode(node.ID, 7)
        Assert.Equal(7, client.GetNode(node.ID).ReservationInfo.ReservedBy)
    End Sub

    <Fact>
    Public Sub CopyNodeCopiesChildrenVersionsAndContentsOrTheCurrentOnly()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim a As Node = client.CreateFolder(folder.ID, "a", "comment", Nothing)
        Dim source As Node = Doc(client, a.ID, "d.txt")
        ' The source now has version 1, holding its name, and version 2, holding the byte 2, so
        ' the two can be told apart.
        client.AddVersion(source.ID, Nothing, New Attachment With {.FileName = "d.txt", .Contents = {2}})
        ' A copy of a into the same folder needs a new name, since a is already there; the copy
        ' keeps the comment and takes the children with it.
        Dim copy As Node = client.CopyNode(a.ID, folder.ID, "a copy", New CopyOptions())
        Assert.NotEqual(a.ID, copy.ID)
        Assert.Equal("comment", copy.Comment)
        Dim copied As Node = client.GetNodeByName(copy.ID, "d.txt")
        Assert.NotEqual(source.ID, copied.ID)
        ' The copied document keeps both versions, and its version 1 still holds d.txt, the
        ' content the Doc helper gave it.
        Assert.Equal(2, copied.VersionInfo.VersionNum)
        Assert.Equal("d.txt", System.Text.Encoding.UTF8.GetString(client.GetVersionContents(copied.ID, 1).Contents))
        ' With CopyCurrent and no name the copy keeps d.txt, which is free in the folder because
        ' the source sits under a, and only the latest version, still numbered 2, so asking for
        ' version 1 faults.
        Dim current As Node = client.CopyNode(source.ID, folder.ID, Nothing, New CopyOptions With {.CopyCurrent = True})
        Assert.Equal("d.txt", current.Name)
        Assert.Equal(New Byte() {2}, client.GetVersionContents(current.ID, 2).Contents)
        Assert.Throws(Of SoapException)(Function() client.GetVersion(current.ID, 1))
    End Sub

    <Fact>
    Public Sub MoveNodeChangesParentAndName()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim a As Node = client.CreateFolder(folder.ID, "a", Nothing, Nothing)
        Dim node As Node = Doc(client, folder.ID, "m.txt")
        ' Move and rename in one call; afterwards the old parent lists only a.
        client.MoveNode(node.ID, a.ID, "moved.txt", New MoveOptions())
        Dim moved As Node = client.GetNode(node.ID)
        Assert.Equal(a.ID, moved.ParentID)
        Assert.Equal("moved.txt", moved.Name)
        Assert.Equal(New Integer() {a.ID}, client.ListNodes(folder.ID, False).Select(Function(n) n.ID).ToArray())
    End Sub

    <Fact>
    Public Sub DeleteNodeRemovesAllBelowIt()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim a As Node = client.CreateFolder(folder.ID, "a", Nothing, Nothing)
        Dim node As Node = Doc(client, a.ID, "gone.txt")
        client.DeleteNode(a.ID)
        ' Deleting a folder removes everything below it: both IDs answer Nothing, the parent has 0
        ' children, and the document's content can no longer be read.
        Assert.Equal(New Node() {Nothing, Nothing}, client.GetNodes(New Integer() {a.ID, node.ID}))
        Assert.Equal(0, client.GetNode(folder.ID).ContainerInfo.ChildCount)
        Assert.Throws(Of SoapException)(Function() client.GetVersionContents(node.ID, 1))
    End Sub

    <Fact>
    Public Sub UpdateAndGetAllMultilingualMetadata()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        ' This first call sets "en" to "first"; the second replaces that entry and adds "de".
        client.UpdateMultilingualMetadata(folder.ID, New MultilingualMetadata() {New MultilingualMetadata With {.LanguageCode = "en", .Name = "first"}})
        client.UpdateMultilingualMetadata(folder.ID, New MultilingualMetadata() {
            New MultilingualMetadata With {.LanguageCode = "en", .Name = "Folder", .Description = "A folder"},
            New MultilingualMetadata With {.LanguageCode = "de", .Name = "Ordner", .Description = "Ein Ordner"}})
        Dim all() As MultilingualMetadata = client.GetAllMultilingualMetadata(folder.ID)
        ' One entry per language, in the order of the latest update, each with its name and
        ' description.
        Assert.Equal(New String() {"en Folder A folder", "de Ordner Ein Ordner"}, all.Select(Function(m) m.LanguageCode & " " & m.Name & " " & m.Description).ToArray())
    End Sub

    <Fact>
    Public Sub GetMultilingualMetadataAnswersTheAskedLanguages()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        client.UpdateMultilingualMetadata(folder.ID, New MultilingualMetadata() {
            New MultilingualMetadata With {.LanguageCode = "en", .Name = "Folder"},
            New MultilingualMetadata With {.LanguageCode = "fr", .Name = "Dossier"}})
        Dim found() As MultilingualMetadata = client.GetMultilingualMetadata(folder.ID, New String() {"fr", "xx"})
        ' Only languages the node has come back: "xx" is dropped, not answered with Nothing as
        ' GetNodes would.
        Assert.Equal("Dossier", found.Single().Name)
    End Sub

    <Fact>
    Public Sub NameClashesFault()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim a As Node = client.CreateFolder(folder.ID, "a", Nothing, Nothing)
        Dim b As Node = client.CreateFolder(folder.ID, "b", Nothing, Nothing)
        Dim template As Node = client.GetNodeTemplate(folder.ID, "Folder")
        template.Name = "a"
        ' Each call below would put a second a among the folder's children, and each must fault.
        Assert.Throws(Of SoapException)(Function() client.CreateFolder(folder.ID, "a", Nothing, Nothing))
        Assert.Throws(Of SoapException)(Function() client.CreateNode(template))
        Assert.Throws(Of SoapException)(Function() client.CreateNodeAndVersionContext(template))
        Assert.Throws(Of SoapException)(Function() client.CreateDocumentContext(folder.ID, "a", Nothing, False, Nothing))
        Assert.Throws(Of SoapException)(Sub() client.RenameNode(b.ID, "a"))
        ' An empty name faults as a clash does.
        Assert.Throws(Of SoapException)(Sub() client.RenameNode(b.ID, ""))
        b.Name = "a"
        ' b is sent back carrying its sibling's name, a, which the name rule refuses.
        Assert.Throws(Of SoapException)(Sub() client.UpdateNode(b))
        ' With no new name, a copy of a into its own parent would keep the name a.
        Assert.Throws(Of SoapException)(Function() client.CopyNode(a.ID, folder.ID, Nothing, Nothing))
        ' Moving a into the folder it already lives in, under the name b, clashes with b.
        Assert.Throws(Of SoapException)(Sub() client.MoveNode(a.ID, folder.ID, "b", Nothing))
        ' None of the refused calls changed anything: the folder still holds a and b.
        Assert.Equal(New String() {"a", "b"}, client.ListNodes(folder.ID, False).Select(Function(n) n.Name).ToArray())
    End Sub

    <Fact>
    Public Sub MissingIDsFault()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Const missing As Integer = 87654321
        Dim fault As SoapException = Assert.Throws(Of SoapException)(Function() client.GetNodeByName(missing, "a"))
        ' The fault names the missing ID, as Store.Find's message does.
        Assert.Contains(missing.ToString(), fault.Message)
        Assert.Throws(Of SoapException)(Function() client.GetNodeGUID(missing))
        Assert.Throws(Of SoapException)(Function() client.GetNodeTemplate(missing, "Folder"))
        ' Here the missing ID is the shortcut's source, not its parent.
        Assert.Throws(Of SoapException)(Function() client.CreateShortcut(folder.ID, "s", Nothing, missing, Nothing))
        Assert.Throws(Of SoapException)(Function() client.ListNodesByPage(missing, New NodePageSpecification With {.PageSize = 1}))
        Assert.Throws(Of SoapException)(Sub() client.RenameNode(missing, "x"))
        Assert.Throws(Of SoapException)(Sub() client.ReserveNode(missing, Nothing))
        ' A missing node in the position list faults, though the parent exists.
        Assert.Throws(Of SoapException)(Sub() client.RearrangeNodes(folder.ID, New NodePosition() {New NodePosition With {.NodeID = missing}}))
        Assert.Throws(Of SoapException)(Function() client.CopyNode(missing, folder.ID, "x", Nothing))
        ' Here the missing ID is the destination parent.
        Assert.Throws(Of SoapException)(Sub() client.MoveNode(folder.ID, missing, Nothing, Nothing))
        Assert.Throws(Of SoapException)(Sub() client.DeleteNode(missing))
        Assert.Throws(Of SoapException)(Function() client.GetAllMultilingualMetadata(missing))
    End Sub

    <Fact>
    Public Sub SecondReserveAndUnreservedUnreserveFault()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim node As Node = Doc(client, folder.ID, "r.txt")
        ' Unreserving a node that nobody reserved faults.
        Assert.Throws(Of SoapException)(Sub() client.UnreserveNode(node.ID))
        client.ReserveNode(node.ID, Nothing)
        ' A second reservation faults with "reserved" in its message, and the first one stays:
        ' ReservedBy is still 1000, not 7.
        Dim fault As SoapException = Assert.Throws(Of SoapException)(Sub() client.ReserveNode(node.ID, 7))
        Assert.Contains("reserved", fault.Message)
        Assert.Equal(1000, client.GetNode(node.ID).ReservationInfo.ReservedBy)
    End Sub

    <Fact>
    Public Sub UnderItselfAndUnknownTypeFault()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim a As Node = client.CreateFolder(folder.ID, "a", Nothing, Nothing)
        ' A folder can neither move under its own child or under itself, nor be copied into its
        ' child.
        Assert.Throws(Of SoapException)(Sub() client.MoveNode(folder.ID, a.ID, Nothing, Nothing))
        Assert.Throws(Of SoapException)(Sub() client.MoveNode(folder.ID, folder.ID, Nothing, Nothing))
        Assert.Throws(Of SoapException)(Function() client.CopyNode(folder.ID, a.ID, Nothing, Nothing))
        ' The template is built for any type name, since Store.Template does not check the type;
        ' only storing it faults.
        Dim template As Node = client.GetNodeTemplate(folder.ID, "Spaceship")
        template.Name = "x"
        Assert.Throws(Of SoapException)(Function() client.CreateNode(template))
        Assert.Throws(Of SoapException)(Function() client.CreateNodeAndVersionContext(template))
        template.Type = "Folder"
        ' The template now says Folder, a type that takes no version, and the call that adds an
        ' attachment is expected to fault.
        Assert.Throws(Of SoapException)(Function() client.CreateNodeAndVersion(template, New Attachment()))
        ' None of the refused calls left a node behind: only a is listed.
        Assert.Equal(New String() {"a"}, client.ListNodes(folder.ID, False).Select(Function(n) n.Name).ToArray())
    End Sub
End Class

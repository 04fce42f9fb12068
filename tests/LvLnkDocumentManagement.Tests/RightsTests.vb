Imports System.Web.Services.Protocols

''' <summary>
''' The rights, audit and release operations, each on a folder of its own, and their faults.
''' </summary>
<Collection("service")>
Public Class RightsTests
    ''' <summary>
    ''' The fixture shared by the "service" collection. Each test asks it for a new client and a new
    ''' folder, so rights, releases and audit records made by one test never show up in another.
    ''' </summary>
    Private ReadOnly service As ServiceFixture

    Public Sub New(ByVal service As ServiceFixture)
        Me.service = service
    End Sub

    ''' <summary>
    ''' Builds an ACL entry for the given right ID that can always see and can modify only when
    ''' modify is True. The tests use IDs 3001 and 3002, so assertions can pick entries out by
    ''' RightID alone.
    ''' </summary>
    Private Shared Function Entry(ByVal rightID As Integer, ByVal modify As Boolean) As NodeRight
        Return New NodeRight With {.RightID = rightID, .Type = "ACL", .Permissions = New NodePermissions With {.SeePermission = True, .ModifyPermission = modify}}
    End Function

    <Fact>
    Public Sub GetNodeRightsGivesTheDefaults()
        Dim client As DocumentManagement = Me.service.Client()
        Dim rights As NodeRights = client.GetNodeRights(Me.service.Folder(client).ID)
        ' A fresh folder gives owner right 1000, the same ID the audit and lock tests expect as
        ' the acting user. It also has an owner group right and a public right that can see
        ' contents but not modify. It has no ACL entries, which arrive as Nothing rather than an
        ' empty array.
        Assert.Equal(1000, rights.OwnerRight.RightID)
        Assert.Equal("Owner", rights.OwnerRight.Type)
        Assert.True(rights.OwnerRight.Permissions.DeletePermission)
        Assert.Equal("OwnerGroup", rights.OwnerGroupRight.Type)
        Assert.Equal("Public", rights.PublicRight.Type)
        Assert.True(rights.PublicRight.Permissions.SeeContentsPermission)
        Assert.False(rights.PublicRight.Permissions.ModifyPermission)
        Assert.Null(rights.ACLRights)
    End Sub

    <Fact>
    Public Sub SetNodeRightsReplacesThem()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim rights As NodeRights = client.GetNodeRights(folder.ID)
        ' Dropping PublicRight and swapping ACLRights checks that SetNodeRights replaces the whole
        ' set. Afterwards the public right must be gone, only 3001 must remain, and the owner
        ' right, sent back unchanged, must survive.
        rights.PublicRight = Nothing
        rights.ACLRights = {Entry(3001, True)}
        client.SetNodeRights(folder.ID, rights)
        Dim stored As NodeRights = client.GetNodeRights(folder.ID)
        Assert.Null(stored.PublicRight)
        Assert.Equal(3001, stored.ACLRights.Single().RightID)
        Assert.Equal("Owner", stored.OwnerRight.Type)
    End Sub

    <Fact>
    Public Sub AddNodeRightAddsAnACLEntry()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        client.AddNodeRight(folder.ID, Entry(3001, False))
        client.AddNodeRight(folder.ID, Entry(3002, True))
        ' The expected array is ordered, so ACL entries must come back in the order they were
        ' added: 3001, then 3002.
        Assert.Equal(New Integer() {3001, 3002}, client.GetNodeRights(folder.ID).ACLRights.Select(Function(r) r.RightID).ToArray())
    End Sub

    <Fact>
    Public Sub RemoveNodeRightRemovesThatEntry()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        client.AddNodeRight(folder.ID, Entry(3001, False))
        client.AddNodeRight(folder.ID, Entry(3002, False))
        ' The entry passed here carries only RightID, with no type or permissions. 3001 must still
        ' go and 3002 must stay, so removal matches on the ID alone.
        client.RemoveNodeRight(folder.ID, New NodeRight With {.RightID = 3001})
        Assert.Equal(3002, client.GetNodeRights(folder.ID).ACLRights.Single().RightID)
    End Sub

    <Fact>
    Public Sub UpdateNodeRightReplacesThatEntry()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        client.AddNodeRight(folder.ID, Entry(3001, False))
        ' The update matches the existing entry by RightID 3001 and overwrites its permissions.
        ' Exactly one entry must remain, now with ModifyPermission set.
        client.UpdateNodeRight(folder.ID, Entry(3001, True))
        Assert.True(client.GetNodeRights(folder.ID).ACLRights.Single().Permissions.ModifyPermission)
    End Sub

    <Fact>
    Public Sub UpdateNodeRightsContextRemembersTheWork()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        client.CreateFolder(folder.ID, "child", Nothing, Nothing)
        ' Creating a context only plans the work. It gets an ID and a chunk size of 2 and is not
        ' finished. The folder still has no ACL entries, because nothing is applied until
        ' UpdateNodeRights runs with the context.
        Dim context As ChunkedOperationContext = client.UpdateNodeRightsContext(folder.ID, RightOperation.Add, {Entry(3001, False)}, RightPropagation.TargetAndChildren)
        Assert.True(context.ContextID.HasValue)
        Assert.Equal(2, context.ChunkSize)
        Assert.False(context.Finished)
        Assert.Null(client.GetNodeRights(folder.ID).ACLRights)
    End Sub

    <Fact>
    Public Sub UpdateNodeRightsAppliesToTheDescendantsAndCounts()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim child As Node = client.CreateFolder(folder.ID, "child", Nothing, Nothing)
        Dim grandchild As Node = client.CreateFolder(child.ID, "grandchild", Nothing, Nothing)
        client.AddNodeRight(child.ID, Entry(3001, False))
        ' ChildrenOnly leaves the target folder untouched. The child already holds 3001, so it is
        ' skipped and keeps its non-modify entry, while the grandchild receives the new one. That
        ' gives TotalNodeCount 2 = NodeCount 1 + SkippedNodeCount 1, and a single UpdateNodeRights
        ' call finishes the context.
        Dim context As ChunkedOperationContext = client.UpdateNodeRightsContext(folder.ID, RightOperation.Add, {Entry(3001, True)}, RightPropagation.ChildrenOnly)
        Dim info As NodeRightUpdateInfo = client.UpdateNodeRights(context)
        Assert.Equal(2, info.TotalNodeCount)
        Assert.Equal(1, info.NodeCount)
        Assert.Equal(1, info.SkippedNodeCount)
        Assert.True(info.Context.Finished)
        Assert.Null(client.GetNodeRights(folder.ID).ACLRights)
        Assert.False(client.GetNodeRights(child.ID).ACLRights.Single().Permissions.ModifyPermission)
        Assert.True(client.GetNodeRights(grandchild.ID).ACLRights.Single().Permissions.ModifyPermission)
    End Sub

    <Fact>
    Public Sub GetNodeAuditRecordsListsTheChanges()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        ' The GetNodeRights read leaves no audit record, since only the two changes are expected.
        ' Both are filed under this folder's ID, including the child's creation, with 1000 as
        ' performer. The list is expected in the asserted order, with the AddNodeRight record
        ' carrying the higher AuditNumber.
        client.GetNodeRights(folder.ID)
        client.AddNodeRight(folder.ID, Entry(3001, False))
        client.CreateFolder(folder.ID, "child", Nothing, Nothing)
        Dim records() As NodeAuditRecord = client.GetNodeAuditRecords(folder.ID)
        Assert.Equal(New String() {"CreateFolder", "AddNodeRight"}, records.Select(Function(r) r.AuditString).ToArray())
        Assert.True(records(1).AuditNumber > records(0).AuditNumber)
        Assert.All(records, Sub(r) Assert.Equal(1000, r.PerformerID))
        Assert.All(records, Sub(r) Assert.Equal(folder.ID, r.NodeID))
    End Sub

    <Fact>
    Public Sub GetPagedNodeAuditDataGivesOnePage()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        client.CreateRelease(folder.ID, True, "one")
        client.CreateRelease(folder.ID, False, "two")
        ' Release 1.1 exists here because the second CreateRelease made a minor release. With a
        ' page size of 3, page 2 must hold exactly one record, the LockRelease, and be the final
        ' page of 2. Page 1 must not be final, so PageNumber counts from 1.
        client.LockRelease(folder.ID, 1, 1)
        Dim page As PagedNodeAuditData = client.GetPagedNodeAuditData(folder.ID, New PageHandle With {.PageSize = 3, .PageNumber = 2})
        Assert.Equal("LockRelease", page.AuditRecords.Single().AuditString)
        Assert.Equal(2, page.PageHandle.NumberOfPages)
        Assert.True(page.PageHandle.FinalPage)
        Assert.False(client.GetPagedNodeAuditData(folder.ID, New PageHandle With {.PageSize = 3, .PageNumber = 1}).PageHandle.FinalPage)
    End Sub

    <Fact>
    Public Sub CreateReleaseNumbersMajorAndMinor()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        ' A minor release raises Minor from the current number, 0.0 to 0.1. A major release moves
        ' to the next Major and resets Minor, 0.1 to 1.0. A later minor continues from there, 1.0
        ' to 1.1.
        Dim first As CompoundDocRelease = client.CreateRelease(folder.ID, False, "draft")
        Assert.Equal({0, 1}, {first.Major, first.Minor})
        Assert.Equal(folder.ID, first.CompoundDocID)
        Assert.Equal("draft", first.Name)
        Dim second As CompoundDocRelease = client.CreateRelease(folder.ID, True, "final")
        Assert.Equal({1, 0}, {second.Major, second.Minor})
        Dim third As CompoundDocRelease = client.CreateRelease(folder.ID, False, "fix")
        Assert.Equal({1, 1}, {third.Major, third.Minor})
    End Sub

    <Fact>
    Public Sub ListReleasesGivesThoseOfTheNode()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        client.CreateRelease(folder.ID, True, "one")
        client.CreateRelease(folder.ID, True, "two")
        ' A release made on a second new folder must not appear. Listing is per node and keeps
        ' creation order.
        client.CreateRelease(Me.service.Folder(client).ID, True, "elsewhere")
        Assert.Equal(New String() {"one", "two"}, client.ListReleases(folder.ID).Select(Function(r) r.Name).ToArray())
    End Sub

    <Fact>
    Public Sub GetReleaseFindsItByNumber()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        client.CreateRelease(folder.ID, True, "one")
        Dim created As CompoundDocRelease = client.CreateRelease(folder.ID, False, "two")
        ' After releases 1.0 and 1.1, looking up major 1, minor 1 must give back the ReleaseID and
        ' name of the second release created.
        Dim release As CompoundDocRelease = client.GetRelease(folder.ID, 1, 1)
        Assert.Equal(created.ReleaseID, release.ReleaseID)
        Assert.Equal("two", release.Name)
    End Sub

    <Fact>
    Public Sub DeleteReleaseRemovesIt()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        client.CreateRelease(folder.ID, True, "one")
        client.CreateRelease(folder.ID, True, "two")
        ' Two major releases are 1.0 ("one") and 2.0 ("two"). Deleting 1.0 leaves only "two".
        client.DeleteRelease(folder.ID, 1, 0)
        Assert.Equal("two", client.ListReleases(folder.ID).Single().Name)
    End Sub

    <Fact>
    Public Sub LockReleaseLocksIt()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        client.CreateRelease(folder.ID, True, "one")
        client.LockRelease(folder.ID, 1, 0)
        Dim release As CompoundDocRelease = client.GetRelease(folder.ID, 1, 0)
        ' Locked is numeric, 1 when locked. LockedBy is 1000, the fixture client's user as these
        ' tests expect it, and a lock date must be set.
        Assert.Equal(1, release.Locked)
        Assert.Equal(1000, release.LockedBy)
        Assert.True(release.LockedDate.HasValue)
    End Sub

    <Fact>
    Public Sub UnlockReleaseUnlocksIt()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        client.CreateRelease(folder.ID, True, "one")
        client.LockRelease(folder.ID, 1, 0)
        client.UnlockRelease(folder.ID, 1, 0)
        Dim release As CompoundDocRelease = client.GetRelease(folder.ID, 1, 0)
        ' Unlocking sets Locked back to 0 and clears the lock date.
        Assert.Equal(0, release.Locked)
        Assert.False(release.LockedDate.HasValue)
    End Sub

    <Fact>
    Public Sub RightsFaultOnTwiceAbsentEntriesAndUsedContexts()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        client.AddNodeRight(folder.ID, Entry(3001, False))
        ' Adding a right ID that is already present faults, even with different permissions, and
        ' the fault message contains that ID.
        Assert.Contains("3001", Assert.Throws(Of SoapException)(Sub() client.AddNodeRight(folder.ID, Entry(3001, True))).Message)
        ' Removing or updating ID 3002, which was never added, faults too. So does reading the
        ' rights of a node ID that does not exist.
        Assert.Throws(Of SoapException)(Sub() client.RemoveNodeRight(folder.ID, Entry(3002, False)))
        Assert.Throws(Of SoapException)(Sub() client.UpdateNodeRight(folder.ID, Entry(3002, False)))
        Assert.Throws(Of SoapException)(Function() client.GetNodeRights(12345678))
        ' A TargetOnly Delete context removes 3001 from this folder alone and reports one node.
        ' Running the same, now finished, context a second time faults.
        Dim context As ChunkedOperationContext = client.UpdateNodeRightsContext(folder.ID, RightOperation.Delete, {Entry(3001, False)}, RightPropagation.TargetOnly)
        Assert.Equal(1, client.UpdateNodeRights(context).NodeCount)
        Assert.Throws(Of SoapException)(Function() client.UpdateNodeRights(context))
    End Sub

    <Fact>
    Public Sub ReleasesFaultWhenUnlockedOrAbsent()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        client.CreateRelease(folder.ID, True, "one")
        ' Unlocking a release that was never locked faults with "not locked". Release 2.0 does not
        ' exist: reading it faults with "2.0" in the message, and locking it faults as well.
        Assert.Contains("not locked", Assert.Throws(Of SoapException)(Sub() client.UnlockRelease(folder.ID, 1, 0)).Message)
        Assert.Contains("2.0", Assert.Throws(Of SoapException)(Function() client.GetRelease(folder.ID, 2, 0)).Message)
        Assert.Throws(Of SoapException)(Sub() client.LockRelease(folder.ID, 2, 0))
    End Sub
End Class

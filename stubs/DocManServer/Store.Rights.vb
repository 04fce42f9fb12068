' A stand-in for the document management service, not that service: the rights, audit and
' release operations of its store. Each node gets its default rights on first use; the audit
' records come from Perform, which sees every operation.
Partial Public Class Store
    Private ReadOnly storedRights As New Dictionary(Of Integer, NodeRights)
    ''' <summary>
    ''' The work each UpdateNodeRightsContext remembers, by ContextID: the node IDs, the
    ''' operation and the ACL entries.
    ''' </summary>
    Private ReadOnly rightsWork As New Dictionary(Of Integer, Tuple(Of List(Of Integer), RightOperation, NodeRight()))
    Private ReadOnly auditRecords As New List(Of NodeAuditRecord)
    Private ReadOnly releases As New List(Of CompoundDocRelease)

    ''' <summary>
    ''' The stored rights of the node, made on first use: Owner (the user, all permissions),
    ''' OwnerGroup (all permissions), Public (See and SeeContents) and no ACL entries.
    ''' </summary>
    Private Function RightsOf(ByVal ID As Integer) As NodeRights
        Me.Find(ID)
        Dim stored As NodeRights = Nothing
        If Not Me.storedRights.TryGetValue(ID, stored) Then
            stored = New NodeRights With {
                .OwnerRight = New NodeRight With {.RightID = UserID, .Type = "Owner", .Permissions = Store.AllPermissions()},
                .OwnerGroupRight = New NodeRight With {.Type = "OwnerGroup", .Permissions = Store.AllPermissions()},
                .PublicRight = New NodeRight With {.Type = "Public", .Permissions = New NodePermissions With {.SeePermission = True, .SeeContentsPermission = True}}}
            Me.storedRights(ID) = stored
        End If
        Return stored
    End Function

    ''' <summary>
    ''' Adds, deletes or replaces the ACL entries of the node, all or none; faults naming the
    ''' entry that is already there (Add) or absent (Delete, Replace).
    ''' </summary>
    Private Sub ChangeACL(ByVal ID As Integer, ByVal operation As RightOperation, ByVal entries() As NodeRight)
        Dim stored As NodeRights = Me.RightsOf(ID)
        Dim acl As List(Of NodeRight) = If(stored.ACLRights, New NodeRight() {}).ToList()
        For Each entry As NodeRight In entries
            Dim index As Integer = acl.FindIndex(Function(r) r.RightID = entry.RightID)
            If (index >= 0) = (operation = RightOperation.Add) Then
                Throw New ArgumentException("Right " & entry.RightID & If(index >= 0, " is already", " is not") & " on node " & ID & ".")
            End If
            If operation = RightOperation.Add Then
                acl.Add(entry)
            ElseIf operation = RightOperation.Delete Then
                acl.RemoveAt(index)
            Else
                acl(index) = entry
            End If
        Next
        stored.ACLRights = If(acl.Count = 0, Nothing, acl.ToArray())
    End Sub

    Public Function GetNodeRights(ByVal ID As Integer) As NodeRights
        Return Store.Copy(Me.RightsOf(ID))
    End Function

    Public Sub SetNodeRights(ByVal ID As Integer, ByVal rights As NodeRights)
        Me.Find(ID)
        Me.storedRights(ID) = rights
    End Sub

    Public Sub AddNodeRight(ByVal ID As Integer, ByVal nodeRight As NodeRight)
        Me.ChangeACL(ID, RightOperation.Add, {nodeRight})
    End Sub

    Public Sub RemoveNodeRight(ByVal ID As Integer, ByVal nodeRight As NodeRight)
        Me.ChangeACL(ID, RightOperation.Delete, {nodeRight})
    End Sub

    Public Sub UpdateNodeRight(ByVal ID As Integer, ByVal nodeRight As NodeRight)
        Me.ChangeACL(ID, RightOperation.Replace, {nodeRight})
    End Sub

    ''' <summary>
    ''' Remembers the work for UpdateNodeRights: the node, everything below it, or both, as
    ''' propagation says; ChunkSize is the number of those nodes, all done in one chunk.
    ''' </summary>
    Public Function UpdateNodeRightsContext(ByVal nodeID As Integer, ByVal operation As RightOperation, ByVal rights() As NodeRight, ByVal propagation As RightPropagation) As ChunkedOperationContext
        Me.Find(nodeID)
        Dim level As New List(Of Integer) From {nodeID}
        Dim scope As New List(Of Integer)
        If propagation <> RightPropagation.ChildrenOnly Then scope.Add(nodeID)
        Do While propagation <> RightPropagation.TargetOnly AndAlso level.Count > 0
            level = level.SelectMany(Function(ID) Me.Children(ID)).Select(Function(n) n.ID).ToList()
            scope.AddRange(level)
        Loop
        Dim context As New ChunkedOperationContext With {.ContextID = Me.NewID(), .ChunkSize = scope.Count, .Finished = False}
        Me.rightsWork(context.ContextID.Value) = Tuple.Create(scope, operation, rights)
        Return context
    End Function

    ''' <summary>
    ''' Does the remembered work once; a node where the entries cannot be applied (or that is
    ''' gone) is skipped.
    ''' </summary>
    Public Function UpdateNodeRights(ByVal context As ChunkedOperationContext) As NodeRightUpdateInfo
        Dim work As Tuple(Of List(Of Integer), RightOperation, NodeRight()) = Nothing
        If Not Me.rightsWork.TryGetValue(context.ContextID.GetValueOrDefault(), work) Then Throw New ArgumentException("Context " & context.ContextID & " does not exist.")
        Me.rightsWork.Remove(context.ContextID.Value)
        Dim info As New NodeRightUpdateInfo With {.TotalNodeCount = work.Item1.Count, .Context = context}
        For Each ID As Integer In work.Item1
            Try
                Me.ChangeACL(ID, work.Item2, work.Item3)
                info.NodeCount += 1
            Catch ex As ArgumentException
                info.SkippedNodeCount += 1
            End Try
        Next
        context.Finished = True
        Return info
    End Function

    ''' <summary>
    ''' Called by Perform after each successful operation. One that changes a node (any but
    ''' Get..., List... and ...Context) is recorded on the node it returns, else its first
    ''' Integer argument, else its Node or Version argument; none of these, no record.
    ''' </summary>
    Friend Sub Audit(ByVal name As String, ByVal args() As Object, ByVal result As Object)
        If name.StartsWith("Get") OrElse name.StartsWith("List") OrElse name.EndsWith("Context") Then Return
        Dim IDs As New List(Of Integer)
        If TypeOf result Is Node Then IDs.Add(CType(result, Node).ID)
        IDs.AddRange(args.OfType(Of Integer)())
        IDs.AddRange(args.OfType(Of Node)().Select(Function(n) n.ID))
        IDs.AddRange(args.OfType(Of Version)().Select(Function(v) v.NodeID))
        If IDs.Count = 0 Then Return
        Me.auditRecords.Add(New NodeAuditRecord With {.AuditNumber = Me.auditRecords.Count + 1, .AuditDate = Date.Now, .PerformerID = UserID, .AuditString = name, .NodeID = IDs(0)})
    End Sub

    Public Function GetNodeAuditRecords(ByVal ID As Integer) As NodeAuditRecord()
        Me.Find(ID)
        Return Me.auditRecords.Where(Function(r) r.NodeID = ID).ToArray()
    End Function

    Public Function GetPagedNodeAuditData(ByVal ID As Integer, ByVal pageHandle As PageHandle) As PagedNodeAuditData
        Dim records() As NodeAuditRecord = Me.GetNodeAuditRecords(ID)
        Dim number As Integer = pageHandle.PageNumber.GetValueOrDefault(1)
        Dim pages As Integer = CInt(Math.Ceiling(records.Length / pageHandle.PageSize))
        pageHandle.PageNumber = number
        pageHandle.NumberOfPages = pages
        pageHandle.FinalPage = number >= pages
        Return New PagedNodeAuditData With {.AuditRecords = records.Skip((number - 1) * pageHandle.PageSize).Take(pageHandle.PageSize).ToArray(), .PageHandle = pageHandle}
    End Function

    ''' <summary>
    ''' The stored release of the node, or a fault that names it.
    ''' </summary>
    Private Function FindRelease(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer) As CompoundDocRelease
        Me.Find(ID)
        Dim found As CompoundDocRelease = Me.releases.FirstOrDefault(Function(r) r.CompoundDocID = ID AndAlso r.Major = major AndAlso r.Minor = minor)
        If found Is Nothing Then Throw New ArgumentException("Release " & major & "." & minor & " of node " & ID & " does not exist.")
        Return found
    End Function

    Public Function CreateRelease(ByVal ID As Integer, ByVal major As Boolean, ByVal releaseName As String) As CompoundDocRelease
        Me.Find(ID)
        Dim last As CompoundDocRelease = Me.releases.Where(Function(r) r.CompoundDocID = ID).OrderBy(Function(r) r.Major).ThenBy(Function(r) r.Minor).LastOrDefault()
        Dim release As New CompoundDocRelease With {.CompoundDocID = ID, .ReleaseID = Me.NewID(), .Name = releaseName}
        release.Major = If(last Is Nothing, 0, last.Major) + If(major, 1, 0)
        release.Minor = If(major, 0, If(last Is Nothing, 0, last.Minor) + 1)
        Me.releases.Add(release)
        Return Store.Copy(release)
    End Function

    Public Function ListReleases(ByVal ID As Integer) As CompoundDocRelease()
        Me.Find(ID)
        Return Me.releases.Where(Function(r) r.CompoundDocID = ID).Select(Function(r) Store.Copy(r)).ToArray()
    End Function

    Public Function GetRelease(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer) As CompoundDocRelease
        Return Store.Copy(Me.FindRelease(ID, major, minor))
    End Function

    Public Sub DeleteRelease(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer)
        Me.releases.Remove(Me.FindRelease(ID, major, minor))
    End Sub

    Public Sub LockRelease(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer)
        Dim release As CompoundDocRelease = Me.FindRelease(ID, major, minor)
        release.Locked = 1
        release.LockedBy = UserID
        release.LockedDate = Date.Now
    End Sub

    Public Sub UnlockRelease(ByVal ID As Integer, ByVal major As Integer, ByVal minor As Integer)
        Dim release As CompoundDocRelease = Me.FindRelease(ID, major, minor)
        If release.Locked = 0 Then Throw New ArgumentException("Release " & major & "." & minor & " of node " & ID & " is not locked.")
        release.Locked = 0
        release.LockedBy = 0
        release.LockedDate = Nothing
    End Sub
End Class

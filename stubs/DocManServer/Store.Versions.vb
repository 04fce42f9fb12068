' A stand-in for the document management service, not that service: its version and rendition
' operations, and their context calls, which check the arguments as the matching operation
' would and name the pending transfer.

Partial Public Class Store
    ''' <summary>
    ''' The GUID of each version, made on its first request.
    ''' </summary>
    Private ReadOnly versionGUIDs As New Dictionary(Of Version, String)

    ''' <summary>
    ''' The stored version, or a fault that names it.
    ''' </summary>
    Friend Function FindVersion(ByVal ID As Integer, ByVal versionNum As Integer) As Version
        Me.Find(ID)
        Dim versions As List(Of Version) = Nothing
        Dim version As Version = Nothing
        If Me.Versions.TryGetValue(ID, versions) Then version = versions.FirstOrDefault(Function(v) v.Number = versionNum)
        If version Is Nothing Then Throw New ArgumentException("Version " & versionNum & " of node " & ID & " does not exist.")
        Return version
    End Function

    ''' <summary>
    ''' The versions of a node, or a fault when it has none to add to.
    ''' </summary>
    Private Function VersionsOf(ByVal ID As Integer) As List(Of Version)
        Dim versions As List(Of Version) = Nothing
        If Not Me.Versions.TryGetValue(Me.Find(ID).ID, versions) Then Throw New ArgumentException("Node " & ID & " has no versions.")
        Return versions
    End Function

    ''' <summary>
    ''' Drops a version with its contents and renditions.
    ''' </summary>
    Private Sub RemoveVersion(ByVal version As Version)
        Me.Versions(version.NodeID).Remove(version)
        Dim key As String = version.NodeID & "/" & version.Number
        For Each stored As String In Me.Contents.Keys.Where(Function(k) k = key OrElse k.StartsWith(key & "/")).ToList()
            Me.Contents.Remove(stored)
        Next
    End Sub

    ''' <summary>
    ''' The stored contents of a rendition, or a fault that names it.
    ''' </summary>
    Private Function FindRendition(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String) As Attachment
        Me.FindVersion(nodeID, versionNum)
        Dim attach As Attachment = Nothing
        If Not Me.Contents.TryGetValue(nodeID & "/" & versionNum & "/" & renditionType, attach) Then
            Throw New ArgumentException("Rendition " & renditionType & " of version " & versionNum & " of node " & nodeID & " does not exist.")
        End If
        Return attach
    End Function

    ''' <summary>
    ''' A Version describing the stored rendition of that type of a version.
    ''' </summary>
    Private Function DescribeRendition(ByVal version As Version, ByVal renditionType As String) As Version
        Dim attach As Attachment = Me.Contents(version.NodeID & "/" & version.Number & "/" & renditionType)
        Return New Version With {.NodeID = version.NodeID, .ID = version.ID, .Number = version.Number, .VerMajor = version.VerMajor, .VerMinor = version.VerMinor, .Type = renditionType, .Name = renditionType,
            .Filename = If(attach Is Nothing, Nothing, attach.FileName),
            .FileDataSize = If(attach Is Nothing OrElse attach.Contents Is Nothing, 0, attach.Contents.LongLength)}
    End Function

    ''' <summary>
    ''' A new context string, different on every call, naming the pending transfer.
    ''' </summary>
    Private Shared Function PendingTransfer(ByVal operation As String, ByVal ParamArray parts() As Object) As String
        Return operation & "/" & String.Join("/", parts) & "/" & Guid.NewGuid().ToString("N")
    End Function

    Public Function GetVersion(ByVal ID As Integer, ByVal versionNum As Integer) As Version
        Return Store.Copy(Me.FindVersion(ID, versionNum))
    End Function

    Public Function GetVersionContentsContext(ByVal ID As Integer, ByVal versionNum As Integer) As String
        Me.GetVersionContents(ID, versionNum)
        Return Store.PendingTransfer("GetVersionContents", ID, versionNum)
    End Function

    Public Function AddVersion(ByVal ID As Integer, ByVal metadata As Metadata, ByVal attach As Attachment) As Version
        Return Store.Copy(Me.AddVersionOf(ID, metadata, attach, False))
    End Function

    Public Function AddVersionContext(ByVal ID As Integer, ByVal metadata As Metadata) As String
        Me.VersionsOf(ID)
        Return Store.PendingTransfer("AddVersion", ID)
    End Function

    Public Function AddMajorVersion(ByVal ID As Integer, ByVal metadata As Metadata, ByVal attach As Attachment) As Version
        Return Store.Copy(Me.AddVersionOf(ID, metadata, attach, True))
    End Function

    Public Function AddMajorVersionContext(ByVal ID As Integer, ByVal metadata As Metadata) As String
        Me.VersionsOf(ID)
        Return Store.PendingTransfer("AddMajorVersion", ID)
    End Function

    Public Sub PurgeVersions(ByVal ID As Integer, ByVal numberToKeep As Integer)
        Dim versions As List(Of Version) = Me.VersionsOf(ID)
        For Each version As Version In versions.Take(versions.Count - numberToKeep).ToList()
            Me.RemoveVersion(version)
        Next
    End Sub

    Public Function PromoteVersion(ByVal ID As Integer, ByVal versionNum As Integer, ByVal metadata As Metadata) As Version
        Dim version As Version = Me.FindVersion(ID, versionNum)
        version.VerMajor = Me.Versions(ID).Max(Function(v) v.VerMajor) + 1
        version.VerMinor = 0
        If metadata IsNot Nothing Then version.Metadata = metadata
        version.ModifyDate = Date.Now
        Return Store.Copy(version)
    End Function

    Public Sub UpdateVersion(ByVal version As Version)
        Dim stored As Version = Me.FindVersion(version.NodeID, version.Number)
        stored.Comment = version.Comment
        stored.Metadata = version.Metadata
        stored.ModifyDate = Date.Now
    End Sub

    Public Sub DeleteVersion(ByVal ID As Integer, ByVal versionNum As Integer)
        Dim version As Version = Me.FindVersion(ID, versionNum)
        If version.Locked <> 0 Then Throw New InvalidOperationException("Version " & versionNum & " of node " & ID & " is locked.")
        Me.RemoveVersion(version)
    End Sub

    Public Sub LockVersion(ByVal ID As Integer, ByVal versionNum As Integer)
        Dim version As Version = Me.FindVersion(ID, versionNum)
        version.Locked = 1
        version.LockedBy = UserID
        version.LockedDate = Date.Now
    End Sub

    Public Sub UnlockVersion(ByVal ID As Integer, ByVal versionNum As Integer)
        Dim version As Version = Me.FindVersion(ID, versionNum)
        If version.Locked = 0 Then Throw New InvalidOperationException("Version " & versionNum & " of node " & ID & " is not locked.")
        version.Locked = 0
        version.LockedBy = Nothing
        version.LockedDate = Nothing
    End Sub

    Public Function GetVersionGUID(ByVal nodeID As Integer, ByVal versionNumber As Integer) As String
        Dim version As Version = Me.FindVersion(nodeID, versionNumber)
        If Not Me.versionGUIDs.ContainsKey(version) Then Me.versionGUIDs(version) = Guid.NewGuid().ToString()
        Return Me.versionGUIDs(version)
    End Function

    Public Function GetVersionByGUID(ByVal guid As String) As Version
        Dim version As Version = Me.versionGUIDs.Where(Function(p) p.Value = guid).Select(Function(p) p.Key).FirstOrDefault()
        Dim versions As List(Of Version) = Nothing
        If version Is Nothing OrElse Not Me.Versions.TryGetValue(version.NodeID, versions) OrElse Not versions.Contains(version) Then Return Nothing
        Return Store.Copy(version)
    End Function

    Public Function ListRenditions(ByVal nodeID As Integer, ByVal versionNum As Integer) As Version()
        Dim version As Version = Me.FindVersion(nodeID, versionNum)
        Dim prefix As String = nodeID & "/" & versionNum & "/"
        Return Me.Contents.Keys.Where(Function(k) k.StartsWith(prefix)).Select(Function(k) k.Substring(prefix.Length)).OrderBy(Function(t) t).Select(Function(t) Me.DescribeRendition(version, t)).ToArray()
    End Function

    Public Function CreateRendition(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String, ByVal attach As Attachment) As Version
        Dim version As Version = Me.FindVersion(nodeID, versionNum)
        Me.Contents(nodeID & "/" & versionNum & "/" & renditionType) = attach
        Return Me.DescribeRendition(version, renditionType)
    End Function

    Public Function CreateRenditionContext(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String) As String
        Me.FindVersion(nodeID, versionNum)
        Return Store.PendingTransfer("CreateRendition", nodeID, versionNum, renditionType)
    End Function

    Public Sub DeleteRendition(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String)
        Me.FindRendition(nodeID, versionNum, renditionType)
        Me.Contents.Remove(nodeID & "/" & versionNum & "/" & renditionType)
    End Sub

    Public Function GetRenditionContents(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String) As Attachment
        Return Me.FindRendition(nodeID, versionNum, renditionType)
    End Function

    Public Function GetRenditionContentsContext(ByVal nodeID As Integer, ByVal versionNum As Integer, ByVal renditionType As String) As String
        Me.FindRendition(nodeID, versionNum, renditionType)
        Return Store.PendingTransfer("GetRenditionContents", nodeID, versionNum, renditionType)
    End Function
End Class

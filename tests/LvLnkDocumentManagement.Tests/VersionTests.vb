Imports System.Web.Services.Protocols

''' <summary>
''' The version and rendition operations, and their context calls, each on a document of its own.
''' </summary>
<Collection("service")>
Public Class VersionTests
    Private ReadOnly service As ServiceFixture
    ''' <summary>
    ''' xUnit builds a new class instance for each test, so every test gets its own client from the
    ''' shared fixture.
    ''' </summary>
    Private ReadOnly client As DocumentManagement

    Public Sub New(ByVal service As ServiceFixture)
        Me.service = service
        Me.client = service.Client()
    End Sub

    ''' <summary>
    ''' A new document in a folder of its own, version 1 holding the text.
    ''' </summary>
    Private Function Document(ByVal text As String) As Node
        ' Each call makes a new folder from the fixture and one document in it named doc.txt,
        ' whose version 1 is the attachment built from text. The remaining arguments are Nothing
        ' or False.
        Return Me.client.CreateDocument(Me.service.Folder(Me.client).ID, "doc.txt", Nothing, False, Nothing, VersionTests.Attach(text))
    End Function

    Private Shared Function Attach(ByVal text As String) As Attachment
        ' The file name is the text plus ".txt" and the contents are its UTF-8 bytes. So "one"
        ' gives one.txt of 3 bytes, "as pdf" gives 6 bytes and "as html" gives 7, sizes the tests
        ' check.
        Return New Attachment With {.FileName = text & ".txt", .Contents = System.Text.Encoding.UTF8.GetBytes(text)}
    End Function

    <Fact>
    Public Sub GetVersionDescribesIt()
        Dim doc As Node = Me.Document("one")
        Dim version As Version = Me.client.GetVersion(doc.ID, 1)
        Assert.Equal(doc.ID, version.NodeID)
        Assert.Equal(1, version.Number)
        Assert.Equal("one.txt", version.Filename)
        Assert.Equal(3L, version.FileDataSize)
        Assert.Equal(0, version.Locked)
    End Sub

    <Fact>
    Public Sub GetVersionContentsContextIsNewOnEveryCall()
        Dim doc As Node = Me.Document("one")
        ' A contents context must be non-empty and must differ between two calls for the same
        ' version.
        Dim context As String = Me.client.GetVersionContentsContext(doc.ID, 1)
        Assert.NotEmpty(context)
        Assert.NotEqual(context, Me.client.GetVersionContentsContext(doc.ID, 1))
    End Sub

    <Fact>
    Public Sub AddVersionAddsMinorVersionsWithTheirContents()
        Dim doc As Node = Me.Document("one")
        ' Covers all 256 byte values from 0 to 255, so the round trip below shows no byte is
        ' altered or dropped on the way.
        Dim bytes() As Byte = Enumerable.Range(0, 256).Select(Function(i) CByte(i)).ToArray()
        Assert.Equal(2, Me.client.AddVersion(doc.ID, Nothing, VersionTests.Attach("two")).Number)
        Dim third As Version = Me.client.AddVersion(doc.ID, Nothing, New Attachment With {.FileName = "all.bin", .Contents = bytes})
        ' Number counts every version, while AddVersion keeps VerMajor at 0 and brings VerMinor to
        ' 2 by the third version. The node's VersionNum follows the newest number, 3, and each
        ' version keeps its own contents.
        Assert.Equal({3, 0, 2}, {third.Number, third.VerMajor, third.VerMinor})
        Assert.Equal(3, Me.client.GetNode(doc.ID).VersionInfo.VersionNum)
        Assert.Equal(bytes, Me.client.GetVersionContents(doc.ID, 3).Contents)
        Assert.Equal("two", System.Text.Encoding.UTF8.GetString(Me.client.GetVersionContents(doc.ID, 2).Contents))
    End Sub

    <Fact>
    Public Sub AddVersionContextAddsNoVersion()
        Dim doc As Node = Me.Document("one")
        ' Two add contexts for the same node differ, yet neither creates a version: VersionNum
        ' stays 1.
        Dim context As String = Me.client.AddVersionContext(doc.ID, Nothing)
        Assert.NotEqual(context, Me.client.AddVersionContext(doc.ID, Nothing))
        Assert.Equal(1, Me.client.GetNode(doc.ID).VersionInfo.VersionNum)
    End Sub

    <Fact>
    Public Sub AddMajorVersionStartsTheNextMajor()
        Dim doc As Node = Me.Document("one")
        Me.client.AddVersion(doc.ID, Nothing, VersionTests.Attach("two"))
        ' After one minor version, the major version becomes number 3 and is numbered 1.0, and it
        ' holds the "three" contents.
        Dim major As Version = Me.client.AddMajorVersion(doc.ID, Nothing, VersionTests.Attach("three"))
        Assert.Equal({3, 1, 0}, {major.Number, major.VerMajor, major.VerMinor})
        Assert.Equal("three", System.Text.Encoding.UTF8.GetString(Me.client.GetVersionContents(doc.ID, 3).Contents))
    End Sub

    <Fact>
    Public Sub AddMajorVersionContextIsNewOnEveryCall()
        Dim doc As Node = Me.Document("one")
        Dim context As String = Me.client.AddMajorVersionContext(doc.ID, Nothing)
        Assert.NotEqual(context, Me.client.AddMajorVersionContext(doc.ID, Nothing))
    End Sub

    <Fact>
    Public Sub PurgeVersionsKeepsTheNewest()
        Dim doc As Node = Me.Document("one")
        Me.client.AddVersion(doc.ID, Nothing, VersionTests.Attach("two"))
        Me.client.AddVersion(doc.ID, Nothing, VersionTests.Attach("three"))
        ' With 3 versions, purging with 2 removes version 1, so fetching it faults. Versions 2 and
        ' 3 keep their numbers and contents.
        Me.client.PurgeVersions(doc.ID, 2)
        Assert.Throws(Of SoapException)(Function() Me.client.GetVersion(doc.ID, 1))
        Assert.Equal("two", System.Text.Encoding.UTF8.GetString(Me.client.GetVersionContents(doc.ID, 2).Contents))
        Assert.Equal(3, Me.client.GetVersion(doc.ID, 3).Number)
    End Sub

    <Fact>
    Public Sub PromoteVersionMakesItTheNextMajor()
        Dim doc As Node = Me.Document("one")
        Me.client.AddVersion(doc.ID, Nothing, VersionTests.Attach("two"))
        ' Promoting version 2 keeps its number but makes it 1.0, and a later GetVersion shows the
        ' stored VerMajor as 1.
        Dim promoted As Version = Me.client.PromoteVersion(doc.ID, 2, Nothing)
        Assert.Equal({2, 1, 0}, {promoted.Number, promoted.VerMajor, promoted.VerMinor})
        Assert.Equal(1, Me.client.GetVersion(doc.ID, 2).VerMajor)
    End Sub

    <Fact>
    Public Sub UpdateVersionStoresTheComment()
        Dim doc As Node = Me.Document("one")
        Dim version As Version = Me.client.GetVersion(doc.ID, 1)
        version.Comment = "checked"
        ' UpdateVersion takes the whole Version object back. Only Comment is changed here, and it
        ' must persist for version 1.
        Me.client.UpdateVersion(version)
        Assert.Equal("checked", Me.client.GetVersion(doc.ID, 1).Comment)
    End Sub

    <Fact>
    Public Sub DeleteVersionDropsIt()
        Dim doc As Node = Me.Document("one")
        Me.client.AddVersion(doc.ID, Nothing, VersionTests.Attach("two"))
        ' Deleting the newest version brings VersionNum back to 1, and fetching version 2's
        ' contents then faults.
        Me.client.DeleteVersion(doc.ID, 2)
        Assert.Equal(1, Me.client.GetNode(doc.ID).VersionInfo.VersionNum)
        Assert.Throws(Of SoapException)(Function() Me.client.GetVersionContents(doc.ID, 2))
    End Sub

    <Fact>
    Public Sub LockVersionLocksItForTheUser()
        Dim doc As Node = Me.Document("one")
        ' Locking sets Locked to 1, LockedBy to user 1000 and a lock date. Unlocking below must
        ' clear LockedBy to Nothing.
        Me.client.LockVersion(doc.ID, 1)
        Dim version As Version = Me.client.GetVersion(doc.ID, 1)
        Assert.Equal(1, version.Locked)
        Assert.Equal(1000, version.LockedBy)
        Assert.NotNull(version.LockedDate)
    End Sub

    <Fact>
    Public Sub UnlockVersionUnlocksIt()
        Dim doc As Node = Me.Document("one")
        Me.client.LockVersion(doc.ID, 1)
        Me.client.UnlockVersion(doc.ID, 1)
        Dim version As Version = Me.client.GetVersion(doc.ID, 1)
        Assert.Equal(0, version.Locked)
        Assert.Null(version.LockedBy)
    End Sub

    <Fact>
    Public Sub GetVersionGUIDIsStablePerVersion()
        Dim doc As Node = Me.Document("one")
        Me.client.AddVersion(doc.ID, Nothing, VersionTests.Attach("two"))
        ' A version's GUID stays the same across calls, and version 2 gets a different one.
        Dim guid As String = Me.client.GetVersionGUID(doc.ID, 1)
        Assert.Equal(guid, Me.client.GetVersionGUID(doc.ID, 1))
        Assert.NotEqual(guid, Me.client.GetVersionGUID(doc.ID, 2))
    End Sub

    <Fact>
    Public Sub GetVersionByGUIDFindsItOrNothing()
        Dim doc As Node = Me.Document("one")
        Me.client.AddVersion(doc.ID, Nothing, VersionTests.Attach("two"))
        Dim version As Version = Me.client.GetVersionByGUID(Me.client.GetVersionGUID(doc.ID, 2))
        Assert.Equal({doc.ID, 2}, {version.NodeID, version.Number})
        ' An unknown GUID returns Nothing instead of faulting, unlike the missing-version lookups
        ' in the fault tests.
        Assert.Null(Me.client.GetVersionByGUID(Guid.NewGuid().ToString()))
    End Sub

    <Fact>
    Public Sub ListRenditionsListsEachType()
        Dim doc As Node = Me.Document("one")
        Me.client.CreateRendition(doc.ID, 1, "pdf", VersionTests.Attach("as pdf"))
        Me.client.CreateRendition(doc.ID, 1, "html", VersionTests.Attach("as html"))
        Dim renditions() As Version = Me.client.ListRenditions(doc.ID, 1)
        ' Renditions are listed html before pdf, although pdf was made first. Sizes follow the
        ' UTF-8 lengths of "as html" (7) and "as pdf" (6).
        Assert.Equal({"html", "pdf"}, renditions.Select(Function(r) r.Type).ToArray())
        Assert.Equal({7L, 6L}, renditions.Select(Function(r) r.FileDataSize).ToArray())
    End Sub

    <Fact>
    Public Sub CreateRenditionDescribesIt()
        Dim doc As Node = Me.Document("one")
        Dim rendition As Version = Me.client.CreateRendition(doc.ID, 1, "pdf", VersionTests.Attach("as pdf"))
        ' A rendition is described as a Version: the node and version number it belongs to, its
        ' type, and the attachment's file name and byte size.
        Assert.Equal({doc.ID, 1}, {rendition.NodeID, rendition.Number})
        Assert.Equal("pdf", rendition.Type)
        Assert.Equal("as pdf.txt", rendition.Filename)
        Assert.Equal(6L, rendition.FileDataSize)
    End Sub

    <Fact>
    Public Sub CreateRenditionContextIsNewOnEveryCall()
        Dim doc As Node = Me.Document("one")
        Dim context As String = Me.client.CreateRenditionContext(doc.ID, 1, "pdf")
        Assert.NotEqual(context, Me.client.CreateRenditionContext(doc.ID, 1, "pdf"))
        ' No rendition was made; an empty list travels as no elements, so it arrives as Nothing.
        Assert.Null(Me.client.ListRenditions(doc.ID, 1))
    End Sub

    <Fact>
    Public Sub DeleteRenditionDropsThatType()
        Dim doc As Node = Me.Document("one")
        Me.client.CreateRendition(doc.ID, 1, "pdf", VersionTests.Attach("as pdf"))
        Me.client.CreateRendition(doc.ID, 1, "html", VersionTests.Attach("as html"))
        Me.client.DeleteRendition(doc.ID, 1, "pdf")
        ' Deleting the pdf rendition leaves only html in the list.
        Assert.Equal({"html"}, Me.client.ListRenditions(doc.ID, 1).Select(Function(r) r.Type).ToArray())
    End Sub

    <Fact>
    Public Sub GetRenditionContentsComesBackByteForByte()
        Dim doc As Node = Me.Document("one")
        Dim bytes() As Byte = Enumerable.Range(0, 256).Select(Function(i) CByte(255 - i)).ToArray()
        ' Bytes run from 255 down to 0, stored as the pdf rendition next to an html one, so the
        ' fetch must pick by type and return the name and bytes unchanged.
        Me.client.CreateRendition(doc.ID, 1, "pdf", New Attachment With {.FileName = "one.pdf", .Contents = bytes})
        Me.client.CreateRendition(doc.ID, 1, "html", VersionTests.Attach("as html"))
        Dim attach As Attachment = Me.client.GetRenditionContents(doc.ID, 1, "pdf")
        Assert.Equal("one.pdf", attach.FileName)
        Assert.Equal(bytes, attach.Contents)
    End Sub

    <Fact>
    Public Sub GetRenditionContentsContextIsNewOnEveryCall()
        Dim doc As Node = Me.Document("one")
        Me.client.CreateRendition(doc.ID, 1, "pdf", VersionTests.Attach("as pdf"))
        Dim context As String = Me.client.GetRenditionContentsContext(doc.ID, 1, "pdf")
        Assert.NotEqual(context, Me.client.GetRenditionContentsContext(doc.ID, 1, "pdf"))
    End Sub

    <Fact>
    Public Sub LockRulesFault()
        Dim doc As Node = Me.Document("one")
        ' Unlocking a version that is not locked faults with "not locked". Once the version is
        ' locked, deleting it faults and it stays readable.
        Dim fault As SoapException = Assert.Throws(Of SoapException)(Sub() Me.client.UnlockVersion(doc.ID, 1))
        Assert.Contains("not locked", fault.Message)
        Me.client.LockVersion(doc.ID, 1)
        Assert.Throws(Of SoapException)(Sub() Me.client.DeleteVersion(doc.ID, 1))
        Assert.Equal(1, Me.client.GetVersion(doc.ID, 1).Number)
    End Sub

    <Fact>
    Public Sub MissingVersionsAndRenditionsFault()
        Dim doc As Node = Me.Document("one")
        ' Version 7 does not exist, and the fault names it. The context calls also fault up front
        ' for a missing version or rendition. The document's parent folder cannot take an
        ' add-version context.
        Dim fault As SoapException = Assert.Throws(Of SoapException)(Function() Me.client.GetVersion(doc.ID, 7))
        Assert.Contains("Version 7", fault.Message)
        Assert.Throws(Of SoapException)(Function() Me.client.GetVersionContentsContext(doc.ID, 7))
        Assert.Throws(Of SoapException)(Function() Me.client.CreateRenditionContext(doc.ID, 7, "pdf"))
        Assert.Throws(Of SoapException)(Function() Me.client.GetRenditionContentsContext(doc.ID, 1, "pdf"))
        Assert.Throws(Of SoapException)(Sub() Me.client.DeleteRendition(doc.ID, 1, "pdf"))
        Assert.Throws(Of SoapException)(Function() Me.client.AddVersionContext(doc.ParentID, Nothing))
    End Sub
End Class

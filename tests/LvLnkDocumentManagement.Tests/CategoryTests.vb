Imports System.Web.Services.Protocols

''' <summary>
''' Categories: a category with a String and an Integer attribute, its definition and
''' templates, an update with a third attribute, and the upgrade of the nodes holding it.
''' </summary>
<Collection("service")>
Public Class CategoryTests
    ''' <summary>
    ''' The fixture handed to the constructor; every test takes its client, and the folders it works
    ''' in, from this one instance.
    ''' </summary>
    Private ReadOnly service As ServiceFixture

    Public Sub New(ByVal service As ServiceFixture)
        Me.service = service
    End Sub

    ''' <summary>
    ''' A new category in a folder of its own: "Title" (String, default "draft") and "Pages"
    ''' (Integer, default 1).
    ''' </summary>
    Private Function NewCategory(ByVal client As DocumentManagement) As Node
        ' The order here fixes the attribute IDs: the tests expect Title back with ID 1 and Pages
        ' with ID 2, and the template to hold a StringValue, then an IntegerValue, at the same
        ' indexes.
        Dim attributes() As Attribute = {
            New StringAttribute With {.DisplayName = "Title", .Values = {"draft"}},
            New IntegerAttribute With {.DisplayName = "Pages", .Values = {1}}}
        ' A folder is asked for on each call, so a test that calls this twice can give both
        ' categories the same name, Book.
        Return client.CreateCategory(Me.service.Folder(client).ID, "Book", "a category", attributes, Nothing)
    End Function

    <Fact>
    Public Sub CreateCategoryMakesACategoryNode()
        Dim client As DocumentManagement = Me.service.Client()
        Dim folder As Node = Me.service.Folder(client)
        Dim category As Node = client.CreateCategory(folder.ID, "Book", "a category", {New StringAttribute With {.DisplayName = "Title"}}, Nothing)
        Assert.Equal("Category", category.Type)
        Assert.Equal(folder.ID, category.ParentID)
        ' Reading the name back through GetNode checks that the category was stored as a node, not
        ' only echoed in the reply.
        Assert.Equal("Book", client.GetNode(category.ID).Name)
    End Sub

    <Fact>
    Public Sub GetCategoryDefinitionGivesTheAttributesAsThemselves()
        Dim client As DocumentManagement = Me.service.Client()
        Dim category As Node = Me.NewCategory(client)
        Dim definition As AttributeGroupDefinition = client.GetCategoryDefinition(category.ID)
        Assert.Equal(category.ID, definition.ID)
        Assert.Equal("Category", definition.Type)
        ' The key joins the category's node ID and its definition version, which starts at 1: a
        ' category stored as node 2005 has the key "2005.1", and after one update "2005.2".
        Assert.Equal(category.ID & ".1", definition.Key)
        Assert.Equal("Book", definition.DisplayName)
        Assert.Equal({1, 2}, definition.Attributes.Select(Function(a) a.ID).ToArray())
        ' The defaults from NewCategory come back typed as they were sent: a StringAttribute
        ' holding "draft" and an IntegerAttribute holding 1.
        Assert.Equal({"draft"}, Assert.IsType(Of StringAttribute)(definition.Attributes(0)).Values)
        Assert.Equal(1, Assert.IsType(Of IntegerAttribute)(definition.Attributes(1)).Values(0))
    End Sub

    <Fact>
    Public Sub GetCategoryDefinitionsKeepsTheOrder()
        Dim client As DocumentManagement = Me.service.Client()
        Dim first As Node = Me.NewCategory(client)
        Dim second As Node = Me.NewCategory(client)
        ' The IDs are asked for newest first, so a match proves the answer follows the order of
        ' the request, not the order of creation.
        Dim definitions() As AttributeGroupDefinition = client.GetCategoryDefinitions({second.ID, first.ID})
        Assert.Equal({second.ID, first.ID}, definitions.Select(Function(d) d.ID).ToArray())
    End Sub

    <Fact>
    Public Sub GetCategoryTemplateHasAValueOfEachKind()
        Dim client As DocumentManagement = Me.service.Client()
        Dim category As Node = Me.NewCategory(client)
        Dim definition As AttributeGroupDefinition = client.GetCategoryDefinition(category.ID)
        Dim template As AttributeGroup = client.GetCategoryTemplate(category.ID)
        Assert.Equal(definition.Key, template.Key)
        Assert.Equal("Book", template.DisplayName)
        Assert.Equal({"draft"}, Assert.IsType(Of StringValue)(template.Values(0)).Values)
        Assert.Equal(1, Assert.IsType(Of IntegerValue)(template.Values(1)).Values(0))
        ' Each value's key must equal the key of the attribute at the same index, which ties every
        ' template slot to one attribute.
        Assert.Equal(definition.Attributes.Select(Function(a) a.Key), template.Values.Select(Function(v) v.Key))
    End Sub

    <Fact>
    Public Sub GetAttributeGroupDefinitionFindsByTypeAndKey()
        Dim client As DocumentManagement = Me.service.Client()
        Dim category As Node = Me.NewCategory(client)
        ' The lookup by type and key reaches the same definition as the lookup by node ID.
        Dim definition As AttributeGroupDefinition = client.GetAttributeGroupDefinition("Category", category.ID & ".1")
        Assert.Equal(category.ID, definition.ID)
        Assert.IsType(Of IntegerAttribute)(definition.Attributes(1))
    End Sub

    <Fact>
    Public Sub GetAttributeGroupTemplateFindsByTypeAndKey()
        Dim client As DocumentManagement = Me.service.Client()
        Dim category As Node = Me.NewCategory(client)
        Dim template As AttributeGroup = client.GetAttributeGroupTemplate("Category", category.ID & ".1")
        Assert.Equal("Category", template.Type)
        Assert.IsType(Of StringValue)(template.Values(0))
    End Sub

    <Fact>
    Public Sub UpdateCategoryAddsAnAttributeAndAVersion()
        Dim client As DocumentManagement = Me.service.Client()
        Dim category As Node = Me.NewCategory(client)
        ' The list starts from the stored definition, so Title and Pages keep IDs 1 and 2; the
        ' appended DateAttribute has none, and the test expects it to get 3.
        Dim attributes As List(Of Attribute) = client.GetCategoryDefinition(category.ID).Attributes.ToList()
        attributes.Add(New DateAttribute With {.DisplayName = "Published"})
        Dim definition As AttributeGroupDefinition = client.UpdateCategory(category.ID, attributes.ToArray())
        Assert.Equal(category.ID & ".2", definition.Key)
        Assert.Equal({1, 2, 3}, definition.Attributes.Select(Function(a) a.ID).ToArray())
        Assert.IsType(Of DateValue)(client.GetCategoryTemplate(category.ID).Values(2))
        ' The old key no longer resolves, and the lookup answers Nothing rather than faulting.
        Assert.Null(client.GetAttributeGroupDefinition("Category", category.ID & ".1"))
    End Sub

    <Fact>
    Public Sub UpgradeCategoryItemsContextRemembersTheWork()
        Dim client As DocumentManagement = Me.service.Client()
        Dim category As Node = Me.NewCategory(client)
        Dim context As ChunkedOperationContext = client.UpgradeCategoryItemsContext(category.ID, 1, False)
        Assert.False(context.Finished)
        ' A second request for the same category and version gets a different ContextID, so each
        ' caller holds a context of its own.
        Assert.NotEqual(context.ContextID, client.UpgradeCategoryItemsContext(category.ID, 1, False).ContextID)
    End Sub

    <Fact>
    Public Sub UpgradeCategoryItemsUpgradesTheOldVersionOnly()
        Dim client As DocumentManagement = Me.service.Client()
        Dim category As Node = Me.NewCategory(client)
        Dim folder As Node = Me.service.Folder(client)
        ' The document takes the template of definition version 1, read before the update; the
        ' folder made after the update takes version 2.
        Dim old As New Metadata With {.AttributeGroups = {client.GetCategoryTemplate(category.ID)}}
        Dim doc As Node = client.CreateDocument(folder.ID, "old.txt", Nothing, False, old, New Attachment With {.FileName = "old.txt", .Contents = {1, 2}})
        Dim attributes As List(Of Attribute) = client.GetCategoryDefinition(category.ID).Attributes.ToList()
        attributes.Add(New DateAttribute With {.DisplayName = "Published"})
        client.UpdateCategory(category.ID, attributes.ToArray())
        Dim current As New Metadata With {.AttributeGroups = {client.GetCategoryTemplate(category.ID)}}
        client.CreateFolder(folder.ID, "current", Nothing, current)
        ' Items at version 1 are asked for, and one call does all the work: the returned context
        ' is already finished, with one item upgraded and one skipped.
        Dim info As CategoryItemsUpgradeInfo = client.UpgradeCategoryItems(client.UpgradeCategoryItemsContext(category.ID, 1, True))
        Assert.Equal(1, info.UpgradedCount)
        Assert.Equal(1, info.SkippedCount)
        Assert.True(info.Context.Finished)
        Dim upgraded As Node = client.GetNode(doc.ID)
        ' Upgrading adds a version rather than rewriting version 1, so VersionNum goes from 1 to
        ' 2, and that version's metadata carries the ".2" key with all three values.
        Assert.Equal(2, upgraded.VersionInfo.VersionNum)
        Assert.Equal(category.ID & ".2", upgraded.Metadata.AttributeGroups(0).Key)
        Assert.Equal(3, upgraded.Metadata.AttributeGroups(0).Values.Length)
        ' The new version holds the same bytes as version 1, so the upgrade carries the content
        ' forward.
        Assert.Equal(New Byte() {1, 2}, client.GetVersionContents(doc.ID, 2).Contents)
    End Sub

    <Fact>
    Public Sub UnknownCategoryIsAFaultButNothingInTheList()
        Dim client As DocumentManagement = Me.service.Client()
        Dim category As Node = Me.NewCategory(client)
        ' Each single-category operation faults on an ID with no node, and the message names that
        ' ID.
        Dim fault As SoapException = Assert.Throws(Of SoapException)(Function() client.GetCategoryDefinition(87654321))
        Assert.Contains("87654321", fault.Message)
        Assert.Throws(Of SoapException)(Function() client.GetCategoryTemplate(87654321))
        Assert.Throws(Of SoapException)(Function() client.UpdateCategory(87654321, Nothing))
        Assert.Throws(Of SoapException)(Function() client.UpgradeCategoryItemsContext(87654321, 1, False))
        ' A node that exists but is a folder is not a category, and faults the same way.
        Assert.Throws(Of SoapException)(Function() client.GetCategoryDefinition(Me.service.Folder(client).ID))
        ' The batch call does not fault: it puts Nothing where an ID is unknown and keeps the
        ' other answers at their indexes.
        Dim definitions() As AttributeGroupDefinition = client.GetCategoryDefinitions({87654321, category.ID})
        Assert.Null(definitions(0))
        Assert.Equal(category.ID, definitions(1).ID)
        Assert.Null(client.GetAttributeGroupTemplate("Category", "87654321.1"))
    End Sub
End Class

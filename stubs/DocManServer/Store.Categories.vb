' A stand-in for the document management service, not that service: its category operations.
' A category is a node of Type Category with an AttributeGroupDefinition whose Key is
' "<ID>.<version>"; a node holds it by an AttributeGroup of Type Category with such a Key.

Partial Public Class Store
    Private ReadOnly categories As New Dictionary(Of Integer, AttributeGroupDefinition)
    ''' <summary>
    ''' The pending upgrades, by ContextID: the category, the version to upgrade, addVersion.
    ''' </summary>
    Private ReadOnly upgrades As New Dictionary(Of Integer, Tuple(Of Integer, Integer, Boolean))

    ''' <summary>
    ''' The stored definition of an existing category, or a fault that names the ID.
    ''' </summary>
    Private Function Category(ByVal categoryID As Integer) As AttributeGroupDefinition
        Dim definition As AttributeGroupDefinition = Nothing
        If Not Me.Nodes.ContainsKey(categoryID) OrElse Not Me.categories.TryGetValue(categoryID, definition) Then
            Throw New ArgumentException("Category " & categoryID & " does not exist.")
        End If
        Return definition
    End Function

    ''' <summary>
    ''' Gives the definition these attributes at that version; an attribute without an ID gets
    ''' the next one, and without a Key the category ID, this version and its own ID, joined by dots.
    ''' </summary>
    Private Sub Define(ByVal definition As AttributeGroupDefinition, ByVal attributes() As Attribute, ByVal version As Integer)
        Dim given() As Attribute = If(attributes, New Attribute() {}).Where(Function(a) a IsNot Nothing).ToArray()
        Dim lastID As Integer = given.Select(Function(a) a.ID).DefaultIfEmpty(0).Max()
        For Each attribute As Attribute In given
            If attribute.ID = 0 Then
                lastID += 1
                attribute.ID = lastID
            End If
            If String.IsNullOrEmpty(attribute.Key) Then attribute.Key = definition.ID & "." & version & "." & attribute.ID
        Next
        definition.Attributes = given
        definition.Key = definition.ID & "." & version
    End Sub

    ''' <summary>
    ''' An AttributeGroup of the definition: one DataValue of the matching kind per attribute,
    ''' holding the attribute's own Values.
    ''' </summary>
    Private Shared Function TemplateOf(ByVal definition As AttributeGroupDefinition) As AttributeGroup
        Dim group As New AttributeGroup With {.Type = definition.Type, .Key = definition.Key, .DisplayName = definition.DisplayName}
        group.Values = definition.Attributes.Select(Function(a) Store.ValueOf(a)).ToArray()
        Return Store.Copy(group)
    End Function

    Private Shared Function ValueOf(ByVal attribute As Attribute) As DataValue
        Dim value As DataValue
        If TypeOf attribute Is StringAttribute Then
            value = New StringValue With {.Values = DirectCast(attribute, StringAttribute).Values}
        ElseIf TypeOf attribute Is MultiLineAttribute Then
            value = New StringValue With {.Values = DirectCast(attribute, MultiLineAttribute).Values}
        ElseIf TypeOf attribute Is IntegerAttribute Then
            value = New IntegerValue With {.Values = DirectCast(attribute, IntegerAttribute).Values}
        ElseIf TypeOf attribute Is UserAttribute Then
            value = New IntegerValue With {.Values = DirectCast(attribute, UserAttribute).Values}
        ElseIf TypeOf attribute Is ItemReferenceAttribute Then
            value = New IntegerValue With {.Values = DirectCast(attribute, ItemReferenceAttribute).Values}
        ElseIf TypeOf attribute Is RealAttribute Then
            value = New RealValue With {.Values = DirectCast(attribute, RealAttribute).Values}
        ElseIf TypeOf attribute Is BooleanAttribute Then
            value = New BooleanValue With {.Values = DirectCast(attribute, BooleanAttribute).Values}
        ElseIf TypeOf attribute Is DateAttribute Then
            value = New DateValue With {.Values = DirectCast(attribute, DateAttribute).Values}
        ElseIf TypeOf attribute Is SetAttribute Then
            value = New TableValue With {.Values = DirectCast(attribute, SetAttribute).Values}
        Else
            value = New DataValue
        End If
        value.Key = attribute.Key
        Return value
    End Function

    Public Function CreateCategory(ByVal parentID As Integer, ByVal name As String, ByVal comment As String, ByVal attributes() As Attribute, ByVal metadata As Metadata) As Node
        Dim node As Node = Me.AddNode(parentID, name, comment, "Category", metadata)
        Dim definition As New AttributeGroupDefinition With {.ID = node.ID, .Type = "Category", .DisplayName = name}
        Me.Define(definition, attributes, 1)
        Me.categories(node.ID) = definition
        Return Me.Present(node)
    End Function

    Public Function GetCategoryDefinition(ByVal categoryID As Integer) As AttributeGroupDefinition
        Return Store.Copy(Me.Category(categoryID))
    End Function

    Public Function GetCategoryDefinitions(ByVal categoryIDs() As Integer) As AttributeGroupDefinition()
        Return If(categoryIDs, New Integer() {}).Select(Function(ID) If(Me.Nodes.ContainsKey(ID) AndAlso Me.categories.ContainsKey(ID), Store.Copy(Me.categories(ID)), Nothing)).ToArray()
    End Function

    Public Function GetCategoryTemplate(ByVal categoryID As Integer) As AttributeGroup
        Return Store.TemplateOf(Me.Category(categoryID))
    End Function

    ''' <summary>
    ''' The stored definition of that Type and current Key, or Nothing.
    ''' </summary>
    Private Function GroupDefinition(ByVal type As String, ByVal key As String) As AttributeGroupDefinition
        Return Me.categories.Values.FirstOrDefault(Function(d) d.Type = type AndAlso d.Key = key AndAlso Me.Nodes.ContainsKey(d.ID))
    End Function

    Public Function GetAttributeGroupDefinition(ByVal type As String, ByVal key As String) As AttributeGroupDefinition
        Dim found As AttributeGroupDefinition = Me.GroupDefinition(type, key)
        Return If(found Is Nothing, Nothing, Store.Copy(found))
    End Function

    Public Function GetAttributeGroupTemplate(ByVal type As String, ByVal key As String) As AttributeGroup
        Dim found As AttributeGroupDefinition = Me.GroupDefinition(type, key)
        Return If(found Is Nothing, Nothing, Store.TemplateOf(found))
    End Function

    Public Function UpdateCategory(ByVal categoryID As Integer, ByVal attributes() As Attribute) As AttributeGroupDefinition
        Dim definition As AttributeGroupDefinition = Me.Category(categoryID)
        Me.Define(definition, attributes, CInt(definition.Key.Split("."c)(1)) + 1)
        Return Store.Copy(definition)
    End Function

    ''' <summary>
    ''' Remembers the upgrade; ChunkSize is the number of nodes holding the category.
    ''' </summary>
    Public Function UpgradeCategoryItemsContext(ByVal categoryID As Integer, ByVal version As Integer, ByVal addVersion As Boolean) As ChunkedOperationContext
        Me.Category(categoryID)
        Dim context As New ChunkedOperationContext With {.ContextID = Me.NewID(), .ChunkSize = Me.Holders(categoryID).Count, .Finished = False}
        Me.upgrades(context.ContextID.Value) = Tuple.Create(categoryID, version, addVersion)
        Return context
    End Function

    ''' <summary>
    ''' Brings the nodes holding the category at the remembered version to the current Key,
    ''' adding a DataValue for each attribute they lack, and a version to documents when asked.
    ''' </summary>
    Public Function UpgradeCategoryItems(ByVal context As ChunkedOperationContext) As CategoryItemsUpgradeInfo
        Dim upgrade As Tuple(Of Integer, Integer, Boolean) = Nothing
        Dim contextID As Integer = If(context Is Nothing, 0, context.ContextID.GetValueOrDefault())
        If Not Me.upgrades.TryGetValue(contextID, upgrade) Then Throw New ArgumentException("Upgrade context " & contextID & " does not exist.")
        Me.upgrades.Remove(contextID)
        Dim definition As AttributeGroupDefinition = Me.Category(upgrade.Item1)
        Dim oldKey As String = definition.ID & "." & upgrade.Item2
        Dim template As AttributeGroup = Store.TemplateOf(definition)
        Dim info As New CategoryItemsUpgradeInfo With {.Context = context}
        For Each node As Node In Me.Holders(definition.ID)
            Dim index As Integer = Array.FindIndex(node.Metadata.AttributeGroups, Function(g) Store.Holds(g, definition.ID) AndAlso g.Key = oldKey)
            If index < 0 Then
                info.SkippedCount += 1
                Continue For
            End If
            ' A copy, so that versions sharing the old metadata keep it.
            node.Metadata = Store.Copy(node.Metadata)
            Dim group As AttributeGroup = node.Metadata.AttributeGroups(index)
            Dim values As List(Of DataValue) = If(group.Values, New DataValue() {}).ToList()
            Dim lacking As List(Of DataValue) = If(template.Values, New DataValue() {}).Where(Function(v) Not values.Any(Function(h) h IsNot Nothing AndAlso h.Key = v.Key)).ToList()
            values.AddRange(lacking)
            group.Key = definition.Key
            group.Values = values.ToArray()
            info.UpgradedCount += 1
            If upgrade.Item3 AndAlso Me.Versions.ContainsKey(node.ID) Then
                Dim last As Version = Me.Versions(node.ID).LastOrDefault()
                Me.AddVersionOf(node.ID, node.Metadata, If(last Is Nothing, Nothing, Me.Contents(node.ID & "/" & last.Number)), False)
            End If
        Next
        context.Finished = True
        Return info
    End Function

    ''' <summary>
    ''' The stored nodes whose Metadata holds the category, at any version.
    ''' </summary>
    Private Function Holders(ByVal categoryID As Integer) As List(Of Node)
        Return Me.Nodes.Values.Where(Function(n) n.Metadata IsNot Nothing AndAlso n.Metadata.AttributeGroups IsNot Nothing AndAlso n.Metadata.AttributeGroups.Any(Function(g) Store.Holds(g, categoryID))).ToList()
    End Function

    Private Shared Function Holds(ByVal group As AttributeGroup, ByVal categoryID As Integer) As Boolean
        Return group IsNot Nothing AndAlso group.Type = "Category" AndAlso group.Key IsNot Nothing AndAlso group.Key.Split("."c)(0) = CStr(categoryID)
    End Function
End Class

' Serves as the common, memberless base of the data classes exchanged with the service, so that
' XmlSerializer can treat them polymorphically. MustInherit prevents creating a bare instance, so
' every concrete object is one of its subclasses. The XmlInclude list tells the serializer which
' derived types it may meet where ServiceDataObject is declared. When writing such a reference, it
' emits xsi:type with the runtime type's name, so the reader can rebuild the same subclass.
Option Strict On
Option Explicit On

''' <summary>
''' A new derived class needs its own XmlInclude here. Without one, XmlSerializer throws
''' InvalidOperationException when writing an instance through a base-class reference, and it cannot
''' map an xsi:type that names the class when reading. Some entries are qualified with
''' LvLnkDocumentManagement because short names such as Attribute and Version also match System
''' types, and the qualification removes the ambiguity.
''' </summary>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(AttributeGroupDefinition)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(CategoryItemsUpgradeInfo)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LvLnkDocumentManagement.Attribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PrimitiveAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IntegerAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemReferenceAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RealAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(StringAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(UserAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(BooleanAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(DateAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(MultiLineAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SetAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PagedNodeAuditData)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(NodeAuditRecord)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(CompoundDocRelease)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LvLnkDocumentManagement.MoveOptions)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LvLnkDocumentManagement.CopyOptions)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(NodePageResult)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(NodePageSpecification)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LvLnkDocumentManagement.NodePosition)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(MultilingualMetadata)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LvLnkDocumentManagement.Version)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(NodeVersionInfo)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(NodeReservationInfo)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(NodeReferenceInfo)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(AttributeGroup)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(Metadata)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(NodeFeature)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(NodeContainerInfo)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(Node)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(GetNodesInContainerOptions)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(NodeRightUpdateInfo)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(NodePermissions)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(NodeRight)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(NodeRights)), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public MustInherit Class ServiceDataObject

End Class

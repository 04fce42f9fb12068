' Adds no members to Attribute. It is the shared base of the typed value attribute classes, which
' separates them from SetAttribute, since SetAttribute derives from Attribute directly. Its
' XmlInclude list names each of its subclasses, so that a PrimitiveAttribute reference holding one
' of them serializes with the right xsi:type.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IntegerAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ItemReferenceAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RealAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(StringAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(UserAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(BooleanAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(DateAttribute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(MultiLineAttribute)), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:DocMan.service.livelink.opentext.com")> _
Public Class PrimitiveAttribute
    Inherits Attribute

End Class

' Shared helpers for building XML. Each creates a namespace-less element or attribute through the
' owning document, appends it to the given parent, and returns it so callers can keep nesting.
Imports System.Xml

Public Class Common

    Public Shared Function AddNode(ByVal xDoc As XmlDocument, ByVal ParentNode As XmlNode, ByVal Name As String, Optional Value As String = "") As XmlNode
        Dim xNode As XmlNode
        xNode = xDoc.CreateNode(XmlNodeType.Element, Name, "")
        ' Any non-empty text compares greater than "", so only non-empty text is set; an empty or
        ' Nothing value leaves the element with no content.
        If Value > "" Then xNode.InnerText = Value
        ParentNode.AppendChild(xNode)
        Return xNode
    End Function

    Public Shared Function AddAttribute(ByVal xDoc As XmlDocument, ByVal ParentNode As XmlNode, ByVal Name As String, ByVal Value As String) As XmlAttribute
        Dim xAttribute As XmlAttribute
        xAttribute = xDoc.CreateAttribute(Name)
        xAttribute.Value = Value
        ParentNode.Attributes.Append(xAttribute)
        Return xAttribute
    End Function
End Class

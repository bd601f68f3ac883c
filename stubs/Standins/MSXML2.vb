' Stands in for the MSXML 6 COM library's interop types (MSXML2.DOMDocument60 and the node
' interfaces) that Menu.vb uses for the chart data; the work is handed on to System.Xml.
Imports System.Xml

Namespace MSXML2

    ' Any node of the document (element or document), wrapped.
    Public Class IXMLDOMElement
        Friend ReadOnly N As XmlNode

        Friend Sub New(node As XmlNode)
            N = node
        End Sub

        Friend Shared Function Wrap(node As XmlNode) As IXMLDOMElement
            If node Is Nothing Then Return Nothing
            Return New IXMLDOMElement(node)
        End Function

        Public Property text As String
            Get
                Return N.InnerText
            End Get
            Set(value As String)
                N.InnerText = value
            End Set
        End Property

        Public ReadOnly Property xml As String
            Get
                Return N.OuterXml
            End Get
        End Property

        Public ReadOnly Property parentNode As IXMLDOMElement
            Get
                Return Wrap(N.ParentNode)
            End Get
        End Property

        Public ReadOnly Property firstChild As IXMLDOMElement
            Get
                Return Wrap(N.FirstChild)
            End Get
        End Property

        Public Function appendChild(node As IXMLDOMElement) As IXMLDOMElement
            Return Wrap(N.AppendChild(node.N))
        End Function

        Public Function removeChild(node As IXMLDOMElement) As IXMLDOMElement
            Return Wrap(N.RemoveChild(node.N))
        End Function

        Public Function selectNodes(xpath As String) As IXMLDOMNodeList
            Return New IXMLDOMNodeList(N.SelectNodes(xpath))
        End Function
    End Class

    ' The nodes found are taken at once, so the caller may remove them while it loops.
    Public Class IXMLDOMNodeList
        Implements IEnumerable

        Private ReadOnly Items As New List(Of IXMLDOMElement)

        Friend Sub New(nodes As XmlNodeList)
            For Each n As XmlNode In nodes
                Items.Add(New IXMLDOMElement(n))
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Public Class DOMDocument60
        Inherits IXMLDOMElement

        Public Sub New()
            MyBase.New(New XmlDocument())
        End Sub

        Private ReadOnly Property Doc As XmlDocument
            Get
                Return DirectCast(N, XmlDocument)
            End Get
        End Property

        Public ReadOnly Property documentElement As IXMLDOMElement
            Get
                Return Wrap(Doc.DocumentElement)
            End Get
        End Property

        Public Function createProcessingInstruction(target As String, data As String) As IXMLDOMElement
            Return Wrap(Doc.CreateProcessingInstruction(target, data))
        End Function

        ''' <summary>
        ''' type goes through CStr to XmlDocument.CreateNode, so only the node type names that
        ''' method accepts, such as "element", work here; MSXML's createNode also accepts the
        ''' numeric node type.
        ''' </summary>
        Public Function createNode(type As Object, name As String, namespaceURI As String) As IXMLDOMElement
            Return Wrap(Doc.CreateNode(CStr(type), name, namespaceURI))
        End Function

        Public Function createElement(name As String) As IXMLDOMElement
            Return Wrap(Doc.CreateElement(name))
        End Function
    End Class

End Namespace

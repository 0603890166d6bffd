' Stand-in for the mshtml document classes (Microsoft.mshtml is not served and there is no COM).
' It holds only the members that SharedHelpers.ApplyTooltipsAndGetHtml calls and hands the
' parsing on to HtmlAgilityPack.
Imports HtmlAgilityPack

Namespace mshtml

    Public Interface IHTMLDocument2
        Sub write(ByVal ParamArray psarray As Object())
        Sub close()
    End Interface

    Public Interface IHTMLElement
        Property title As String
        ReadOnly Property innerText As String
        ReadOnly Property innerHTML As String
        ReadOnly Property all As IHTMLElementCollection
    End Interface

    Public Interface IHTMLElementCollection
        Inherits IEnumerable
        Function tags(ByVal tagName As Object) As Object
    End Interface

    Public Class HTMLDocument
        Implements IHTMLDocument2

        Private ReadOnly _written As New System.Text.StringBuilder
        Private _body As IHTMLElement

        Public Sub write(ByVal ParamArray psarray As Object()) Implements IHTMLDocument2.write
            For Each part As Object In psarray
                If part IsNot Nothing Then _written.Append(part.ToString())
            Next
        End Sub

        ''' <summary>Parses what was written; a document with no body element gets one around it.</summary>
        Public Sub close() Implements IHTMLDocument2.close
            Dim document As New HtmlAgilityPack.HtmlDocument
            document.LoadHtml(_written.ToString())
            Dim bodyNode As HtmlNode = document.DocumentNode.SelectSingleNode("//body")
            If bodyNode Is Nothing Then
                document.LoadHtml("<body>" & _written.ToString() & "</body>")
                bodyNode = document.DocumentNode.SelectSingleNode("//body")
            End If
            _body = New HtmlElement(bodyNode)
        End Sub

        Public ReadOnly Property body As IHTMLElement
            Get
                Return _body
            End Get
        End Property
    End Class

    Friend Class HtmlElement
        Implements IHTMLElement

        Private ReadOnly _node As HtmlNode

        Public Sub New(ByVal node As HtmlNode)
            _node = node
        End Sub

        Public Property title As String Implements IHTMLElement.title
            Get
                Return _node.GetAttributeValue("title", "")
            End Get
            Set(ByVal value As String)
                _node.SetAttributeValue("title", value)
            End Set
        End Property

        Public ReadOnly Property innerText As String Implements IHTMLElement.innerText
            Get
                ' The text here comes from the nodes' own text with entities decoded, so a br or a
                ' block element adds no line break. The browser's innerText does add one.
                Return HtmlEntity.DeEntitize(_node.InnerText)
            End Get
        End Property

        Public ReadOnly Property innerHTML As String Implements IHTMLElement.innerHTML
            Get
                Return _node.InnerHtml
            End Get
        End Property

        Public ReadOnly Property all As IHTMLElementCollection Implements IHTMLElement.all
            Get
                Return New HtmlElementCollection(_node.Descendants().Where(Function(n) n.NodeType = HtmlNodeType.Element))
            End Get
        End Property
    End Class

    Friend Class HtmlElementCollection
        Implements IHTMLElementCollection

        Private ReadOnly _nodes As List(Of HtmlNode)

        Public Sub New(ByVal nodes As IEnumerable(Of HtmlNode))
            _nodes = nodes.ToList()
        End Sub

        Public Function tags(ByVal tagName As Object) As Object Implements IHTMLElementCollection.tags
            Return New HtmlElementCollection(_nodes.Where(Function(n) String.Equals(n.Name, CStr(tagName), StringComparison.OrdinalIgnoreCase)))
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _nodes.Select(Function(n) CType(New HtmlElement(n), IHTMLElement)).GetEnumerator()
        End Function
    End Class
End Namespace

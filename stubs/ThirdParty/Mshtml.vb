' Stand-in for the mshtml COM HTML parser (Microsoft.mshtml interop), which isn't on this machine.
' It parses the page for real through HtmlAgilityPack and offers only the members the program calls:
' write(), the all collection (length, item) and each element's tagName, innerText and innerHTML.
Imports System.Collections.Generic
Imports HtmlAgilityPack

Namespace mshtml

    Public Interface IHTMLElement
        ReadOnly Property tagName As String
        ReadOnly Property innerText As String
        ReadOnly Property innerHTML As String
    End Interface

    Public Interface IHTMLElementCollection
        ReadOnly Property length As Integer
        Function item(Optional name As Object = Nothing, Optional index As Object = Nothing) As Object
    End Interface

    Public Interface IHTMLDocument2
        Sub write(ParamArray psarray As Object())
        ReadOnly Property all As IHTMLElementCollection
    End Interface

    Public Class HTMLDocumentClass
        Implements IHTMLDocument2

        Private ReadOnly m_Page As New System.Text.StringBuilder
        Private m_All As ElementCollection

        ''' <summary>
        ''' Appends the given strings to the page; the elements are read again on the next use of all.
        ''' </summary>
        Public Sub write(ParamArray psarray As Object()) Implements IHTMLDocument2.write
            For Each part As Object In psarray
                m_Page.Append(CStr(part))
            Next
            m_All = Nothing
        End Sub

        Public ReadOnly Property all As IHTMLElementCollection Implements IHTMLDocument2.all
            Get
                If m_All Is Nothing Then
                    Dim doc As New HtmlAgilityPack.HtmlDocument()
                    doc.LoadHtml(m_Page.ToString())
                    Dim elements As New List(Of IHTMLElement)
                    For Each node As HtmlNode In doc.DocumentNode.Descendants()
                        If node.NodeType = HtmlNodeType.Element Then elements.Add(New HTMLElement(node))
                    Next
                    m_All = New ElementCollection(elements)
                End If
                Return m_All
            End Get
        End Property
    End Class

    Public Class HTMLDocument
        Inherits HTMLDocumentClass
    End Class

    Friend Class ElementCollection
        Implements IHTMLElementCollection

        Private ReadOnly m_Elements As List(Of IHTMLElement)

        Public Sub New(elements As List(Of IHTMLElement))
            m_Elements = elements
        End Sub

        Public ReadOnly Property length As Integer Implements IHTMLElementCollection.length
            Get
                Return m_Elements.Count
            End Get
        End Property

        ''' <summary>
        ''' Returns the element at the position given by name (a number), in document order.
        ''' </summary>
        Public Function item(Optional name As Object = Nothing, Optional index As Object = Nothing) As Object Implements IHTMLElementCollection.item
            Return m_Elements(CInt(name))
        End Function
    End Class

    Friend Class HTMLElement
        Implements IHTMLElement

        Private ReadOnly m_Node As HtmlNode

        Public Sub New(node As HtmlNode)
            m_Node = node
        End Sub

        Public ReadOnly Property tagName As String Implements IHTMLElement.tagName
            Get
                Return m_Node.Name.ToUpperInvariant()
            End Get
        End Property

        Public ReadOnly Property innerText As String Implements IHTMLElement.innerText
            Get
                Return HtmlEntity.DeEntitize(m_Node.InnerText)
            End Get
        End Property

        Public ReadOnly Property innerHTML As String Implements IHTMLElement.innerHTML
            Get
                Return m_Node.InnerHtml
            End Get
        End Property
    End Class

End Namespace

' Part of the stand-in browser engine (see WebBrowser.vb): one node of the parsed page, either
' the page itself (IDocument) or one of its elements (IElement).
Imports System.IO
Imports HtmlAgilityPack
Imports Mono.WebBrowser.DOM

Public Class Node
    Implements IDocument, IElement

    Private ReadOnly html As HtmlNode
    Private ReadOnly address As String

    Public Sub New(ByVal html As HtmlNode, Optional ByVal address As String = Nothing)
        Me.html = html
        Me.address = address
    End Sub

    Private Shared Function Wrap(ByVal html As HtmlNode) As IElement
        Return If(html Is Nothing, Nothing, New Node(html))
    End Function

    Private Function Elements(ByVal nodes As IEnumerable(Of HtmlNode)) As IElementCollection
        Return New ElementList(nodes.Where(Function(n) n.NodeType = HtmlNodeType.Element))
    End Function

    ' The page

    Public ReadOnly Property Url As String Implements IDocument.Url
        Get
            Return address
        End Get
    End Property

    Public ReadOnly Property DocumentElement As IElement Implements IDocument.DocumentElement
        Get
            Return New Node(If(html.Element("html"), html))
        End Get
    End Property

    Public ReadOnly Property Body As IElement Implements IDocument.Body
        Get
            Return Wrap(html.Descendants("body").FirstOrDefault())
        End Get
    End Property

    ''' <summary>
    ''' In this stub, setting the title does nothing and the getter keeps reading the parsed title
    ''' element, unlike a DOM document, where writing the title changes it.
    ''' </summary>
    Public Property Title As String Implements IDocument.Title
        Get
            Dim element As HtmlNode = html.Descendants("title").FirstOrDefault()
            Return If(element Is Nothing, String.Empty, HtmlEntity.DeEntitize(element.InnerText))
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public ReadOnly Property Links As IElementCollection Implements IDocument.Links
        Get
            Return Elements(html.Descendants().Where(Function(n) (n.Name = "a" OrElse n.Name = "area") AndAlso n.Attributes.Contains("href")))
        End Get
    End Property

    Public ReadOnly Property Images As IElementCollection Implements IDocument.Images
        Get
            Return Elements(html.Descendants("img"))
        End Get
    End Property

    Public Function GetElementsByTagName(ByVal name As String) As IElementCollection Implements IDocument.GetElementsByTagName, IElement.GetElementsByTagName
        Return Elements(html.Descendants(name.ToLowerInvariant()))
    End Function

    ' An element

    Public ReadOnly Property TagName As String Implements IElement.TagName
        Get
            Return html.Name.ToUpperInvariant()
        End Get
    End Property

    Public Function GetAttribute(ByVal name As String) As String Implements IElement.GetAttribute
        Return html.GetAttributeValue(name, String.Empty)
    End Function

    ''' <summary>
    ''' The element itself and every element inside it, in document order.
    ''' </summary>
    Public ReadOnly Property All As IElementCollection Implements IElement.All
        Get
            Return Elements(html.DescendantsAndSelf())
        End Get
    End Property

    Public ReadOnly Property Children As IElementCollection Implements IElement.Children
        Get
            Return Elements(html.ChildNodes)
        End Get
    End Property

    Public Property InnerHTML As String Implements IElement.InnerHTML
        Get
            Return html.InnerHtml
        End Get
        Set(ByVal value As String)
            html.InnerHtml = value
        End Set
    End Property

    Public Property InnerText As String Implements IElement.InnerText
        Get
            Return HtmlEntity.DeEntitize(html.InnerText)
        End Get
        Set(ByVal value As String)
            html.InnerHtml = HtmlDocument.HtmlEncode(value)
        End Set
    End Property

    ''' <summary>
    ''' Writing replaces the element itself (for the root element, the whole page).
    ''' </summary>
    Public Property OuterHTML As String Implements IElement.OuterHTML
        Get
            Return html.OuterHtml
        End Get
        Set(ByVal value As String)
            Dim markup As New HtmlDocument()
            markup.LoadHtml(value)
            ReplaceWith(markup.DocumentNode.ChildNodes.ToList())
        End Set
    End Property

    Public Property OuterText As String Implements IElement.OuterText
        Get
            Return InnerText
        End Get
        Set(ByVal value As String)
            ReplaceWith({html.OwnerDocument.CreateTextNode(HtmlDocument.HtmlEncode(value))})
        End Set
    End Property

    Private Sub ReplaceWith(ByVal nodes As IEnumerable(Of HtmlNode))
        For Each node As HtmlNode In nodes
            html.ParentNode.InsertBefore(node, html)
        Next
        html.Remove()
    End Sub

    ' What NETflow never reaches

    Public Event NodeEvent As NodeEventHandler Implements INode.Click, INode.DoubleClick, INode.KeyDown, INode.KeyPress,
        INode.KeyUp, INode.MouseDown, INode.MouseEnter, INode.MouseLeave, INode.MouseMove, INode.MouseOver, INode.MouseUp,
        INode.OnFocus, INode.OnBlur
    Public Event LoadStopped As EventHandler Implements IDocument.LoadStopped
    Public Property Unused As String Implements INode.Value, IElement.Style, IDocument.ActiveLinkColor, IDocument.Background,
        IDocument.BackColor, IDocument.Charset, IDocument.Cookie, IDocument.ForeColor, IDocument.LinkColor, IDocument.VisitedLinkColor
    Public ReadOnly Property NoText As String Implements INode.LocalName, IDocument.Domain
    Public ReadOnly Property Size As Integer Implements IElement.ClientWidth, IElement.ClientHeight, IElement.ScrollHeight,
        IElement.ScrollWidth, IElement.OffsetHeight, IElement.OffsetWidth, IElement.OffsetLeft, IElement.OffsetTop
    Public Property Position As Integer Implements IElement.ScrollLeft, IElement.ScrollTop, IElement.TabIndex
    Public Property Disabled As Boolean Implements IElement.Disabled
    Public ReadOnly Property NoElement As IElement Implements IElement.OffsetParent, IDocument.Active
    Public ReadOnly Property NoElements As IElementCollection Implements IDocument.Anchors, IDocument.Applets, IDocument.Forms
    Public ReadOnly Property NoNode As INode Implements INode.FirstChild, INode.LastChild, INode.Next, INode.Parent, INode.Previous
    Public ReadOnly Property Owner As IDocument Implements INode.Owner
    Public ReadOnly Property Attributes As IAttributeCollection Implements INode.Attributes
    Public ReadOnly Property ChildNodes As INodeList Implements INode.ChildNodes
    Public ReadOnly Property Type As NodeType Implements INode.Type
    Public ReadOnly Property AccessibleObject As IntPtr Implements INode.AccessibleObject
    Public ReadOnly Property ContentStream As Stream Implements IElement.ContentStream
    Public ReadOnly Property DocType As IDocumentType Implements IDocument.DocType
    Public ReadOnly Property Implementation As IDOMImplementation Implements IDocument.Implementation
    Public ReadOnly Property Stylesheets As IStylesheetList Implements IDocument.Stylesheets
    Public ReadOnly Property Window As IWindow Implements IDocument.Window

    Public Sub DoNothing() Implements IElement.Blur, IElement.Focus
    End Sub

    Public Sub DoNothing(ByVal text As String) Implements INode.FireEvent, IDocument.Write
    End Sub

    Public Sub DoNothing(ByVal name As String, ByVal handler As EventHandler) Implements INode.AttachEventHandler, INode.DetachEventHandler
    End Sub

    Public Sub DoNothing(ByVal name As String, ByVal handler As [Delegate]) Implements INode.AttachEventHandler, INode.DetachEventHandler
    End Sub

    ''' <summary>
    ''' SetAttribute changes nothing in this stub, unlike the DOM's setAttribute, which adds or
    ''' changes the attribute. GetAttribute still reads the parsed value.
    ''' </summary>
    Public Sub DoNothing(ByVal name As String, ByVal value As String) Implements IElement.SetAttribute
    End Sub

    Public Sub DoNothing(ByVal alignToTop As Boolean) Implements IElement.ScrollIntoView
    End Sub

    Public Function NoScript(ByVal script As String) As String Implements IDocument.InvokeScript
        Return Nothing
    End Function

    ''' <summary>
    ''' In this stub HasAttribute is always False, even where GetAttribute finds a value, unlike the
    ''' DOM.
    ''' </summary>
    Public Function HasAttribute(ByVal name As String) As Boolean Implements IElement.HasAttribute
        Return False
    End Function

    ''' <summary>
    ''' In this stub GetElementById gives Nothing even when an element has that id, and
    ''' CreateElement creates nothing, unlike a DOM document.
    ''' </summary>
    Public Function NoNewNode(ByVal name As String) As IElement Implements IDocument.CreateElement, IDocument.GetElementById
        Return Nothing
    End Function

    Public Function CreateAttribute(ByVal name As String) As IAttribute Implements IDocument.CreateAttribute
        Return Nothing
    End Function

    Public Function GetElement(ByVal x As Integer, ByVal y As Integer) As IElement Implements IDocument.GetElement
        Return Nothing
    End Function

    ''' <summary>
    ''' The AppendChild, RemoveChild, InsertBefore and ReplaceChild members leave the tree as it is
    ''' and give Nothing in this stub, unlike the DOM, which moves the node and returns it.
    ''' </summary>
    Public Function NoChange(ByVal node As IElement) As IElement Implements IElement.AppendChild
        Return Nothing
    End Function

    Public Function NoChange(ByVal node As INode) As INode Implements INode.AppendChild, INode.RemoveChild
        Return Nothing
    End Function

    Public Function NoChange(ByVal node As INode, ByVal other As INode) As INode Implements INode.InsertBefore, INode.ReplaceChild
        Return Nothing
    End Function

    Public Overrides Function GetHashCode() As Integer Implements INode.GetHashCode, IElement.GetHashCode, IDocument.GetHashCode
        Return MyBase.GetHashCode()
    End Function

    Public Overrides Function Equals(ByVal other As Object) As Boolean Implements INode.Equals
        Return MyBase.Equals(other)
    End Function
End Class

''' <summary>
''' A list of the page's elements, as Mono's HtmlElementCollection reads it.
''' </summary>
Public Class ElementList
    Inherits ArrayList
    Implements IElementCollection

    Public Sub New(ByVal nodes As IEnumerable(Of HtmlNode))
        For Each node As HtmlNode In nodes
            Add(New Node(node))
        Next
    End Sub

    Public Property Element(ByVal index As Integer) As IElement Implements IElementCollection.Item
        Get
            Return CType(Me(index), IElement)
        End Get
        Set(ByVal value As IElement)
            Me(index) = value
        End Set
    End Property

    Public Property Node(ByVal index As Integer) As INode Implements INodeList.Item
        Get
            Return CType(Me(index), INode)
        End Get
        Set(ByVal value As INode)
            Me(index) = value
        End Set
    End Property

    Public Overrides Function GetHashCode() As Integer Implements IElementCollection.GetHashCode, INodeList.GetHashCode
        Return MyBase.GetHashCode()
    End Function
End Class

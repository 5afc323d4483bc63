' Part of the browser engine stand-in (see WebBrowser.vb): the page as one HTML string, with its body's
' text mapped to the HTML, a selection in that text, and IE's editing commands done on the HTML.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports Mono.WebBrowser.DOM

Namespace Mono.WebKit

    Friend Class Doc
        Inherits Node
        Implements IDocument, mshtml.IHTMLDocument2, mshtml.IHTMLSelectionObject

        Friend Html As String
        Friend SelStart, SelEnd As Integer
        Private scanned, text As String
        Private pos, len As List(Of Integer)
        Private tags As List(Of (At As Integer, Tag As Match))
        Private Shared ReadOnly Token As New Regex("<!--[\s\S]*?-->|<(script|style)\b[\s\S]*?</\1\s*>|<(/?)(\w+)[^>]*>|&#?\w+;|\s+|[^<&\s]+|[<&]", RegexOptions.IgnoreCase)

        Sub New(url As String, html As String)
            Me.Url = url
            Me.Html = html
        End Sub

        Public Property Url As String Implements IDocument.Url

        Public Property Title As String Implements IDocument.Title
            Get
                Return WebUtility.HtmlDecode(Regex.Match(Html, "<title[^>]*>([\s\S]*?)</title>", RegexOptions.IgnoreCase).Groups(1).Value).Trim()
            End Get
            Set(value As String)
                Throw New NotSupportedException()
            End Set
        End Property

        Private Function BodySpan() As (Start As Integer, Length As Integer)
            Dim open = Regex.Match(Html, "<body[^>]*>", RegexOptions.IgnoreCase)
            Dim start = If(open.Success, open.Index + open.Length, 0)
            Dim [end] = Html.IndexOf("</body>", start, StringComparison.OrdinalIgnoreCase)
            Return (start, If([end] < 0, Html.Length, [end]) - start)
        End Function

        Friend Property BodyHtml As String
            Get
                Dim body = BodySpan()
                Return Html.Substring(body.Start, body.Length)
            End Get
            Set(value As String)
                Dim body = BodySpan()
                Html = Html.Remove(body.Start, body.Length).Insert(body.Start, If(value, ""))
                SelStart = 0
                SelEnd = 0
            End Set
        End Property

        ' The body's text as IE gives it, where each character sits in Html, and the tags passed.
        Private Sub Scan()
            If ReferenceEquals(scanned, Html) Then Return
            scanned = Html
            pos = New List(Of Integer)
            len = New List(Of Integer)
            tags = New List(Of (At As Integer, Tag As Match))
            Dim sb As New StringBuilder(), body = BodySpan()
            Dim add = Sub(s As String, at As Integer, length As Integer)
                          sb.Append(s)
                          pos.AddRange(Enumerable.Repeat(at, s.Length))
                          len.AddRange(Enumerable.Repeat(length, s.Length))
                      End Sub
            Dim m = Token.Match(Html, body.Start)
            Do While m.Success AndAlso m.Index < body.Start + body.Length
                Dim v = m.Value, last = If(sb.Length = 0, ControlChars.Lf, sb(sb.Length - 1))
                If m.Groups(3).Success Then
                    tags.Add((sb.Length, m))
                    If last <> ControlChars.Lf AndAlso Regex.IsMatch(v, "^<(br|/p|/div|/h\d|/tr|/li)\b", RegexOptions.IgnoreCase) Then add(vbCrLf, m.Index, 0)
                ElseIf Char.IsWhiteSpace(v(0)) Then
                    If Not Char.IsWhiteSpace(last) Then add(" ", m.Index, v.Length)
                ElseIf v(0) = "&"c AndAlso v.Length > 1 Then
                    add(WebUtility.HtmlDecode(v), m.Index, v.Length)
                ElseIf Not m.Groups(1).Success AndAlso Not v.StartsWith("<!--") Then
                    sb.Append(v)
                    pos.AddRange(Enumerable.Range(m.Index, v.Length))
                    len.AddRange(Enumerable.Repeat(1, v.Length))
                End If
                m = m.NextMatch()
            Loop
            text = sb.ToString()
        End Sub

        Friend ReadOnly Property Txt As String
            Get
                Scan()
                Return text
            End Get
        End Property

        Friend Function HtmlOf(start As Integer, [end] As Integer) As String
            Scan()
            If [end] <= start Then Return ""
            Return Html.Substring(pos(start), pos([end] - 1) + len([end] - 1) - pos(start))
        End Function

        Public Sub ExecCommand(command As String, showUI As Boolean, value As Object)
            Select Case command.ToLowerInvariant()
                Case "copy" : If SelEnd > SelStart Then Clipboard.SetText(Txt.Substring(SelStart, SelEnd - SelStart))
                Case "bold" : Wrap("<STRONG>", "</STRONG>")
                Case "italic" : Wrap("<EM>", "</EM>")
                Case "underline" : Wrap("<U>", "</U>")
                Case "forecolor" : Wrap("<FONT color=" & value & ">", "</FONT>")
                Case "backcolor" : Wrap("<FONT style=""BACKGROUND-COLOR: " & value & """>", "</FONT>")
                Case "createbookmark" : Wrap("<A name=" & value & ">", "</A>")
                Case "removeformat" : RemoveFormat()
                Case Else : Throw New NotSupportedException(command)
            End Select
        End Sub

        ' Wraps each stretch of the selection that lies between two tags, as IE does.
        Private Sub Wrap(open As String, close As String)
            Scan()
            Dim i = SelEnd - 1
            Do While i >= SelStart
                Dim last = i
                Do While i > SelStart AndAlso len(i) > 0 AndAlso len(i - 1) > 0 AndAlso pos(i - 1) + len(i - 1) = pos(i)
                    i -= 1
                Loop
                If len(last) > 0 Then Html = Html.Insert(pos(last) + len(last), close).Insert(pos(i), open)
                i -= 1
            Loop
        End Sub

        ' Takes off the formatting tag pairs that lie within the selection.
        Private Sub RemoveFormat()
            Scan()
            Dim open As New List(Of (At As Integer, Tag As Match)), cut As New List(Of Match)
            For Each t In tags.Where(Function(x) Regex.IsMatch(x.Tag.Groups(3).Value, "^(strong|b|em|i|u|font)$", RegexOptions.IgnoreCase))
                If t.Tag.Groups(2).Value = "" Then
                    open.Add(t)
                    Continue For
                End If
                Dim o = open.FindLastIndex(Function(x) String.Equals(x.Tag.Groups(3).Value, t.Tag.Groups(3).Value, StringComparison.OrdinalIgnoreCase))
                If o < 0 Then Continue For
                If open(o).At >= SelStart AndAlso t.At <= SelEnd Then cut.AddRange({open(o).Tag, t.Tag})
                open.RemoveAt(o)
            Next
            For Each t In cut.OrderByDescending(Function(x) x.Index)
                Html = Html.Remove(t.Index, t.Length)
            Next
        End Sub

        Public ReadOnly Property Body As IElement Implements IDocument.Body
            Get
                Return New Elem(Me, "body")
            End Get
        End Property

        Public ReadOnly Property DocumentElement As IElement Implements IDocument.DocumentElement
            Get
                Return New Elem(Me, "html")
            End Get
        End Property

        Private ReadOnly Property HtmlBody As mshtml.IHTMLBodyElement Implements mshtml.IHTMLDocument2.body
            Get
                Return New Elem(Me, "body")
            End Get
        End Property

        Private ReadOnly Property Selection As mshtml.IHTMLSelectionObject Implements mshtml.IHTMLDocument2.selection
            Get
                Return Me
            End Get
        End Property

        Private Function CreateRange() As mshtml.IHTMLTxtRange Implements mshtml.IHTMLSelectionObject.createRange
            Return New Range(Me, SelStart, SelEnd)
        End Function

        Private Function HtmlTags(name As String) As mshtml.IHTMLElementCollection Implements mshtml.IHTMLDocument2.getElementsByTagName
            Return New Elems(Me, name)
        End Function

        Private Function Hash() As Integer Implements IDocument.GetHashCode
            Return GetHashCode()
        End Function

        Public ReadOnly Property Active As IElement Implements IDocument.Active
        Public Property ActiveLinkColor As String Implements IDocument.ActiveLinkColor
        Public ReadOnly Property Anchors As IElementCollection Implements IDocument.Anchors
        Public ReadOnly Property Applets As IElementCollection Implements IDocument.Applets
        Public Property BackColor As String Implements IDocument.BackColor
        Public Property Background As String Implements IDocument.Background
        Public Property Charset As String Implements IDocument.Charset
        Public Property Cookie As String Implements IDocument.Cookie
        Public ReadOnly Property DocType As IDocumentType Implements IDocument.DocType
        Public ReadOnly Property Domain As String Implements IDocument.Domain
        Public Property ForeColor As String Implements IDocument.ForeColor
        Public ReadOnly Property Forms As IElementCollection Implements IDocument.Forms
        Public ReadOnly Property Images As IElementCollection Implements IDocument.Images
        Public ReadOnly Property Implementation As IDOMImplementation Implements IDocument.Implementation
        Public Property LinkColor As String Implements IDocument.LinkColor
        Public ReadOnly Property Links As IElementCollection Implements IDocument.Links
        Public ReadOnly Property Stylesheets As IStylesheetList Implements IDocument.Stylesheets
        Public Property VisitedLinkColor As String Implements IDocument.VisitedLinkColor
        Public ReadOnly Property Window As IWindow Implements IDocument.Window
        Public Event LoadStopped As EventHandler Implements IDocument.LoadStopped
        Public Function CreateAttribute(name As String) As IAttribute Implements IDocument.CreateAttribute
            Throw New NotSupportedException() : End Function
        Public Function CreateElement(tagName As String) As IElement Implements IDocument.CreateElement
            Throw New NotSupportedException() : End Function
        Public Function GetElement(x As Integer, y As Integer) As IElement Implements IDocument.GetElement
            Throw New NotSupportedException() : End Function
        Public Function GetElementById(id As String) As IElement Implements IDocument.GetElementById
            Throw New NotSupportedException() : End Function
        Public Function GetElementsByTagName(id As String) As IElementCollection Implements IDocument.GetElementsByTagName
            Throw New NotSupportedException() : End Function
        Public Function InvokeScript(script As String) As String Implements IDocument.InvokeScript
            Throw New NotSupportedException() : End Function
        Public Sub Write(text As String) Implements IDocument.Write
            Throw New NotSupportedException() : End Sub
    End Class

    ' The body (Body), the whole page (DocumentElement) or the n-th element of a tag (getElementsByTagName).
    Friend Class Elem
        Inherits Node
        Implements IElement, mshtml.IHTMLBodyElement, mshtml.IHTMLElement2

        Private ReadOnly doc As Doc, tag As String, index As Integer

        Sub New(doc As Doc, tag As String, Optional index As Integer = 0)
            Me.doc = doc
            Me.tag = tag
            Me.index = index
        End Sub

        Public Property InnerHTML As String Implements IElement.InnerHTML
            Get
                Return doc.BodyHtml
            End Get
            Set(value As String)
                doc.BodyHtml = value
            End Set
        End Property

        Public Property OuterHTML As String Implements IElement.OuterHTML
            Get
                Return doc.Html
            End Get
            Set(value As String)
                doc.Html = If(value, "")
            End Set
        End Property

        Private Function CreateTextRange() As mshtml.IHTMLTxtRange Implements mshtml.IHTMLBodyElement.createTextRange
            Return New Range(doc, 0, doc.Txt.Length)
        End Function

        Private Sub SetHtmlAttribute(name As String, value As Object, Optional flags As Integer = 1) Implements mshtml.IHTMLElement2.setAttribute
            Dim m = Regex.Matches(doc.Html, "<" & tag & "\b[^>]*>", RegexOptions.IgnoreCase)(index)
            Dim t = Regex.Replace(m.Value, "\s" & name & "\s*=\s*(""[^""]*""|'[^']*'|[^\s>]*)", "", RegexOptions.IgnoreCase)
            doc.Html = doc.Html.Remove(m.Index, m.Length).Insert(m.Index, t.Insert(1 + tag.Length, " " & name & "=""" & value & """"))
        End Sub

        Private Function Hash() As Integer Implements IElement.GetHashCode
            Return GetHashCode()
        End Function

        Public ReadOnly Property All As IElementCollection Implements IElement.All
        Public ReadOnly Property Children As IElementCollection Implements IElement.Children
        Public ReadOnly Property ClientHeight As Integer Implements IElement.ClientHeight
        Public ReadOnly Property ClientWidth As Integer Implements IElement.ClientWidth
        Public ReadOnly Property ContentStream As Stream Implements IElement.ContentStream
        Public Property Disabled As Boolean Implements IElement.Disabled
        Public Property InnerText As String Implements IElement.InnerText
        Public ReadOnly Property OffsetHeight As Integer Implements IElement.OffsetHeight
        Public ReadOnly Property OffsetLeft As Integer Implements IElement.OffsetLeft
        Public ReadOnly Property OffsetParent As IElement Implements IElement.OffsetParent
        Public ReadOnly Property OffsetTop As Integer Implements IElement.OffsetTop
        Public ReadOnly Property OffsetWidth As Integer Implements IElement.OffsetWidth
        Public Property OuterText As String Implements IElement.OuterText
        Public ReadOnly Property ScrollHeight As Integer Implements IElement.ScrollHeight
        Public Property ScrollLeft As Integer Implements IElement.ScrollLeft
        Public Property ScrollTop As Integer Implements IElement.ScrollTop
        Public ReadOnly Property ScrollWidth As Integer Implements IElement.ScrollWidth
        Public Property Style As String Implements IElement.Style
        Public Property TabIndex As Integer Implements IElement.TabIndex
        Public ReadOnly Property TagName As String Implements IElement.TagName
        Private Function AppendElement(child As IElement) As IElement Implements IElement.AppendChild
            Throw New NotSupportedException() : End Function
        Public Sub Blur() Implements IElement.Blur
            Throw New NotSupportedException() : End Sub
        Public Sub Focus() Implements IElement.Focus
            Throw New NotSupportedException() : End Sub
        Public Function GetAttribute(name As String) As String Implements IElement.GetAttribute
            Throw New NotSupportedException() : End Function
        Public Function GetElementsByTagName(id As String) As IElementCollection Implements IElement.GetElementsByTagName
            Throw New NotSupportedException() : End Function
        Public Function HasAttribute(name As String) As Boolean Implements IElement.HasAttribute
            Throw New NotSupportedException() : End Function
        Public Sub ScrollIntoView(alignWithTop As Boolean) Implements IElement.ScrollIntoView
            Throw New NotSupportedException() : End Sub
        Public Sub SetAttribute(name As String, value As String) Implements IElement.SetAttribute
            Throw New NotSupportedException() : End Sub
    End Class

    Friend Class Elems
        Implements mshtml.IHTMLElementCollection

        Private ReadOnly doc As Doc, tag As String

        Sub New(doc As Doc, tag As String)
            Me.doc = doc
            Me.tag = tag
        End Sub

        Default Public ReadOnly Property Item(index As Object) As Object Implements mshtml.IHTMLElementCollection.item
            Get
                If CInt(index) >= Regex.Matches(doc.Html, "<" & tag & "\b[^>]*>", RegexOptions.IgnoreCase).Count Then Return Nothing
                Return New Elem(doc, tag, CInt(index))
            End Get
        End Property
    End Class

    ' A stretch [start, end) of the body's text.
    Friend Class Range
        Implements mshtml.IHTMLTxtRange

        Private ReadOnly doc As Doc
        Private start, [end] As Integer

        Sub New(doc As Doc, start As Integer, [end] As Integer)
            Me.doc = doc
            Me.start = start
            Me.end = [end]
        End Sub

        Public ReadOnly Property text As String Implements mshtml.IHTMLTxtRange.text
            Get
                Return If([end] > start, doc.Txt.Substring(start, [end] - start), Nothing)
            End Get
        End Property

        Public ReadOnly Property htmlText As String Implements mshtml.IHTMLTxtRange.htmlText
            Get
                Return doc.HtmlOf(start, [end])
            End Get
        End Property

        Private Function Moved(p As Integer, unit As String, count As Integer) As Integer
            If unit = "textedit" Then Return If(count < 0, 0, doc.Txt.Length)
            Return Math.Max(0, Math.Min(doc.Txt.Length, p + count))
        End Function

        Public Function moveStart(unit As String, Optional count As Integer = 1) As Integer Implements mshtml.IHTMLTxtRange.moveStart
            Dim was = start
            start = Moved(start, unit, count)
            [end] = Math.Max([end], start)
            Return start - was
        End Function

        Public Function moveEnd(unit As String, Optional count As Integer = 1) As Integer Implements mshtml.IHTMLTxtRange.moveEnd
            Dim was = [end]
            [end] = Moved([end], unit, count)
            start = Math.Min(start, [end])
            Return [end] - was
        End Function

        Public Function findText(s As String, Optional count As Integer = 1073741824, Optional flags As Integer = 0) As Boolean Implements mshtml.IHTMLTxtRange.findText
            If [end] - start < s.Length OrElse s = "" Then Return False
            Dim found = If(count < 0, doc.Txt.LastIndexOf(s, [end] - 1, [end] - start, StringComparison.OrdinalIgnoreCase), doc.Txt.IndexOf(s, start, [end] - start, StringComparison.OrdinalIgnoreCase))
            If found < 0 Then Return False
            start = found
            [end] = found + s.Length
            Return True
        End Function

        Public Sub [select]() Implements mshtml.IHTMLTxtRange.select
            doc.SelStart = start
            doc.SelEnd = [end]
        End Sub

        Public Sub scrollIntoView(Optional fStart As Boolean = True) Implements mshtml.IHTMLTxtRange.scrollIntoView : End Sub
    End Class

    Friend MustInherit Class Node
        Implements INode

        Private Function Same(obj As Object) As Boolean Implements INode.Equals
            Return Equals(obj)
        End Function

        Private Function Hash() As Integer Implements INode.GetHashCode
            Return GetHashCode()
        End Function

        Public ReadOnly Property AccessibleObject As IntPtr Implements INode.AccessibleObject
        Public ReadOnly Property Attributes As IAttributeCollection Implements INode.Attributes
        Public ReadOnly Property ChildNodes As INodeList Implements INode.ChildNodes
        Public ReadOnly Property FirstChild As INode Implements INode.FirstChild
        Public ReadOnly Property LastChild As INode Implements INode.LastChild
        Public ReadOnly Property LocalName As String Implements INode.LocalName
        Public ReadOnly Property [Next] As INode Implements INode.Next
        Public ReadOnly Property Owner As IDocument Implements INode.Owner
        Public ReadOnly Property Parent As INode Implements INode.Parent
        Public ReadOnly Property Previous As INode Implements INode.Previous
        Public ReadOnly Property Type As NodeType Implements INode.Type
        Public Property Value As String Implements INode.Value
        Public Event Click As NodeEventHandler Implements INode.Click
        Public Event DoubleClick As NodeEventHandler Implements INode.DoubleClick
        Public Event KeyDown As NodeEventHandler Implements INode.KeyDown
        Public Event KeyPress As NodeEventHandler Implements INode.KeyPress
        Public Event KeyUp As NodeEventHandler Implements INode.KeyUp
        Public Event MouseDown As NodeEventHandler Implements INode.MouseDown
        Public Event MouseEnter As NodeEventHandler Implements INode.MouseEnter
        Public Event MouseLeave As NodeEventHandler Implements INode.MouseLeave
        Public Event MouseMove As NodeEventHandler Implements INode.MouseMove
        Public Event MouseOver As NodeEventHandler Implements INode.MouseOver
        Public Event MouseUp As NodeEventHandler Implements INode.MouseUp
        Public Event OnBlur As NodeEventHandler Implements INode.OnBlur
        Public Event OnFocus As NodeEventHandler Implements INode.OnFocus
        Public Function AppendChild(child As INode) As INode Implements INode.AppendChild
            Throw New NotSupportedException() : End Function
        Public Sub AttachEventHandler(eventName As String, handler As [Delegate]) Implements INode.AttachEventHandler
            Throw New NotSupportedException() : End Sub
        Public Sub AttachEventHandler(eventName As String, handler As EventHandler) Implements INode.AttachEventHandler
            Throw New NotSupportedException() : End Sub
        Public Sub DetachEventHandler(eventName As String, handler As [Delegate]) Implements INode.DetachEventHandler
            Throw New NotSupportedException() : End Sub
        Public Sub DetachEventHandler(eventName As String, handler As EventHandler) Implements INode.DetachEventHandler
            Throw New NotSupportedException() : End Sub
        Public Sub FireEvent(eventName As String) Implements INode.FireEvent
            Throw New NotSupportedException() : End Sub
        Public Function InsertBefore(newChild As INode, refChild As INode) As INode Implements INode.InsertBefore
            Throw New NotSupportedException() : End Function
        Public Function RemoveChild(child As INode) As INode Implements INode.RemoveChild
            Throw New NotSupportedException() : End Function
        Public Function ReplaceChild(newChild As INode, oldChild As INode) As INode Implements INode.ReplaceChild
            Throw New NotSupportedException() : End Function
    End Class

End Namespace

' Stand-in for the browser engine (IE on Windows; none here). Mono's WebBrowser control loads this
' assembly, mono-webkit, when MONO_BROWSER_ENGINE=webkit and drives its Mono.WebKit.WebBrowser. It
' renders nothing: it loads and decodes pages (XML through its xml-stylesheet), raises the load events,
' keeps the history, and reads and edits the page's HTML for IE's commands and the mshtml stand-in.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports System.Xml
Imports System.Xml.Xsl
Imports Mono.WebBrowser
Imports Mono.WebBrowser.DOM

Namespace Mono.WebKit

    Public Class WebBrowser
        Implements IWebBrowser, INavigation

        Private host As Control
        Private doc As New Doc(Nothing, "")
        Private ReadOnly history As New List(Of String)
        Private current As Integer = -1
        Private zoom As Integer = 2
        Private loading As Integer

        Public Function Load(handle As IntPtr, width As Integer, height As Integer) As Boolean Implements IWebBrowser.Load
            host = Control.FromHandle(handle)
            AddHandler CType(host, System.Windows.Forms.WebBrowser).DocumentCompleted, AddressOf ReadDocument
            Return True
        End Function

        ' WinForms' DocumentTitle answers only once Document was read since the load.
        Private Sub ReadDocument(sender As Object, e As EventArgs)
            Dim read As Object = CType(sender, System.Windows.Forms.WebBrowser).Document
        End Sub

        ' When a call loads nothing, WinForms' document-ready flag must be set back or Document stays Nothing
        ' (unless a load is on its way, whose end sets it).
        Private Sub Ready()
            If loading = 0 Then GetType(WebBrowserBase).GetField("documentReady", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(host, True)
        End Sub

        Public Sub Go(url As String) Implements INavigation.Go
            ' A javascript: URL runs no script here, unlike a browser, which runs it; the call
            ' only sets the ready flag back and leaves the history unchanged.
            If url.StartsWith("javascript:", StringComparison.OrdinalIgnoreCase) Then
                Ready()
                Return
            End If
            history.RemoveRange(current + 1, history.Count - current - 1)
            history.Add(Absolute(url))
            Show(history.Count - 1)
        End Sub

        Private Function Show(index As Integer) As Boolean
            If index < 0 OrElse index >= history.Count Then
                Ready()
                Return False
            End If
            current = index
            Dim url = history(index)
            RaiseEvent LoadStarted(Me, New LoadStartedEventArgs(url, ""))
            loading += 1
            host.BeginInvoke(New MethodInvoker(
                Sub()
                    loading -= 1
                    If url.Contains("#") AndAlso url.Split("#"c)(0) = (doc.Url & "").Split("#"c)(0) Then doc.Url = url Else doc = Fetch(url)
                    RaiseEvent LoadCommited(Me, New LoadCommitedEventArgs(url))
                    RaiseEvent LoadFinished(Me, New LoadFinishedEventArgs(url))
                End Sub))
            Return True
        End Function

        Private Shared Function Absolute(url As String) As String
            If Regex.IsMatch(url, "^[a-z]{2,}:", RegexOptions.IgnoreCase) Then Return New Uri(url).AbsoluteUri
            Dim anchor = If(url.Contains("#"), url.Substring(url.IndexOf("#"c)), "")
            Dim file = Regex.Replace(url.Substring(0, url.Length - anchor.Length).Replace("\"c, "/"c), "/{2,}", "/")
            Return New Uri(Path.GetFullPath(file)).AbsoluteUri & anchor
        End Function

        Private Shared Function Fetch(url As String) As Doc
            Try
                If url Is Nothing OrElse url.StartsWith("about:") Then Return New Doc(url, "")
                Dim u As New Uri(url), data As Byte(), charset = ""
                If u.IsFile Then
                    data = File.ReadAllBytes(u.LocalPath)
                Else
                    Using web As New WebClient()
                        data = web.DownloadData(u)
                        charset = Regex.Match(web.ResponseHeaders(HttpResponseHeader.ContentType) & "", "charset=([\w-]+)", RegexOptions.IgnoreCase).Groups(1).Value
                    End Using
                End If
                If charset = "" Then charset = Regex.Match(Encoding.ASCII.GetString(data, 0, Math.Min(data.Length, 1024)), "(?:charset|encoding)\s*=\s*[""']?([\w-]+)", RegexOptions.IgnoreCase).Groups(1).Value
                ' Without a charset IE on a Japanese system reads what is not UTF-8 as Shift_JIS.
                Dim text As String
                Try
                    text = New StreamReader(New MemoryStream(data), If(charset = "", New UTF8Encoding(False, True), Encoding.GetEncoding(charset)), True).ReadToEnd()
                Catch ex As DecoderFallbackException
                    text = Encoding.GetEncoding("shift_jis").GetString(data)
                End Try
                Dim sheet = Regex.Match(text, "<\?xml-stylesheet[^>]*href\s*=\s*[""']([^""']+)", RegexOptions.IgnoreCase)
                If sheet.Success Then
                    Dim xsl As New XslCompiledTransform(), html As New StringWriter()
                    xsl.Load(New Uri(u, sheet.Groups(1).Value).AbsoluteUri)
                    xsl.Transform(XmlReader.Create(New StringReader(text), New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore}), Nothing, html)
                    text = html.ToString()
                End If
                Return New Doc(url, text)
            Catch ex As System.Exception
                Return New Doc(url, "<html><head><title>ページを表示できません</title></head><body>" & WebUtility.HtmlEncode(ex.Message) & "</body></html>")
            End Try
        End Function

        Public Function Back() As Boolean Implements INavigation.Back
            Return Show(current - 1)
        End Function

        Public Function Forward() As Boolean Implements INavigation.Forward
            Return Show(current + 1)
        End Function

        Public Sub Reload() Implements INavigation.Reload
            Reload(ReloadOption.None)
        End Sub

        ' Mono's Control also calls Refresh when it is shown or enabled (as a modal dialog closes), where
        ' IE loads nothing: only the program's own Refresh reloads.
        Public Sub Reload(opt As ReloadOption) Implements INavigation.Reload
            Dim caller = New StackTrace().GetFrames().Select(Function(f) f.GetMethod()).SkipWhile(Function(m) m.Name <> "Refresh").SkipWhile(Function(m) m.Name = "Refresh").FirstOrDefault()
            If caller Is Nothing OrElse caller.DeclaringType IsNot GetType(Control) Then doc = Fetch(doc.Url)
            Ready()
        End Sub

        Public ReadOnly Property CanGoBack As Boolean Implements INavigation.CanGoBack
            Get
                Return current > 0
            End Get
        End Property

        Public ReadOnly Property CanGoForward As Boolean Implements INavigation.CanGoForward
            Get
                Return current < history.Count - 1
            End Get
        End Property

        Public ReadOnly Property Document As IDocument Implements IWebBrowser.Document
            Get
                Return doc
            End Get
        End Property

        Public ReadOnly Property Navigation As INavigation Implements IWebBrowser.Navigation
            Get
                Return Me
            End Get
        End Property

        ' What ActiveXInstance.ExecWB(OLECMDID_ZOOM, ...) does in IE: DBNull asks the level (0 to 4).
        Public Sub ExecWB(cmdID As Integer, cmdexecopt As Integer, ByRef pvaIn As Object, ByRef pvaOut As Object)
            If cmdID <> 19 Then Throw New NotSupportedException()
            If pvaIn Is Nothing OrElse TypeOf pvaIn Is DBNull Then pvaOut = zoom Else zoom = CInt(pvaIn)
        End Sub

        ' The page's text in Windows Forms' preview. Mono previews only through an installed printer, so
        ' the pages are drawn here and handed to the preview ready-made.
        Public Sub ShowPrintPreviewDialog()
            ' IE's preview shows the laid-out page, but here only doc.Txt is drawn as plain text
            ' in one serif font, split into fixed-size pages, with no images or styling.
            Dim pages As New List(Of PreviewPageInfo), rest = doc.Txt, area As New RectangleF(100, 100, 627, 969)
            Using font As New Font(FontFamily.GenericSerif, 10)
                Do
                    Dim page As New Bitmap(827, 1169), fit, lines As Integer
                    Using g = Graphics.FromImage(page)
                        g.Clear(Color.White)
                        g.MeasureString(rest, font, area.Size, StringFormat.GenericDefault, fit, lines)
                        fit = If(fit = 0, rest.Length, fit)
                        g.DrawString(rest.Substring(0, fit), font, Brushes.Black, area)
                    End Using
                    pages.Add(New PreviewPageInfo(page, page.Size))
                    rest = rest.Substring(fit)
                Loop While rest.Length > 0
            End Using
            Using preview As New PrintPreviewDialog With {.Document = New PrintDocument()}
                GetType(PrintPreviewControl).GetField("page_infos", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(preview.PrintPreviewControl, pages.ToArray())
                preview.ShowDialog()
            End Using
        End Sub

        ''' <summary>
        ''' These do nothing here, where a browser engine acts on focus, size and shutdown; Stop
        ''' cancels no load either, so a load queued by Show still runs.
        ''' </summary>
        Public Sub Activate() Implements IWebBrowser.Activate : End Sub
        Public Sub Deactivate() Implements IWebBrowser.Deactivate : End Sub
        Public Sub FocusIn(focus As FocusOption) Implements IWebBrowser.FocusIn : End Sub
        Public Sub FocusOut() Implements IWebBrowser.FocusOut : End Sub
        Public Sub Resize(width As Integer, height As Integer) Implements IWebBrowser.Resize : End Sub
        Public Sub Shutdown() Implements IWebBrowser.Shutdown : End Sub
        Public Sub [Stop]() Implements INavigation.Stop : End Sub
        ''' <summary>
        ''' Initialized is always True and Window always gives Nothing, where a browser engine gives
        ''' the page's window.
        ''' </summary>
        Public ReadOnly Property Initialized As Boolean = True Implements IWebBrowser.Initialized
        Public Property Offline As Boolean Implements IWebBrowser.Offline
        Public ReadOnly Property Window As IWindow Implements IWebBrowser.Window
        ''' <summary>
        ''' Running a script, rendering HTML or bytes handed in, going by history index, loading
        ''' with flags and going home all throw NotSupportedException here, where a browser engine
        ''' carries them out.
        ''' </summary>
        Public Sub ExecuteScript(script As String) Implements IWebBrowser.ExecuteScript
            Throw New NotSupportedException() : End Sub
        Public Sub Render(data As Byte()) Implements IWebBrowser.Render
            Throw New NotSupportedException() : End Sub
        Public Sub Render(html As String) Implements IWebBrowser.Render
            Throw New NotSupportedException() : End Sub
        Public Sub Render(html As String, uri As String, contentType As String) Implements IWebBrowser.Render
            Throw New NotSupportedException() : End Sub
        Public Sub Go(index As Integer) Implements INavigation.Go
            Throw New NotSupportedException() : End Sub
        Public Sub Go(index As Integer, relative As Boolean) Implements INavigation.Go
            Throw New NotSupportedException() : End Sub
        Public Sub Go(url As String, flags As LoadFlags) Implements INavigation.Go
            Throw New NotSupportedException() : End Sub
        Public Sub Home() Implements INavigation.Home
            Throw New NotSupportedException() : End Sub
        ''' <summary>
        ''' HistoryCount always gives 0 here, whatever the history list holds.
        ''' </summary>
        Public ReadOnly Property HistoryCount As Integer Implements INavigation.HistoryCount

        Public Event Alert As AlertEventHandler Implements IWebBrowser.Alert
        Public Event ContextMenuShown As ContextMenuEventHandler Implements IWebBrowser.ContextMenuShown
        ''' <summary>
        ''' Handlers are dropped and the event is never raised, so a page's request for a new window
        ''' opens none.
        ''' </summary>
        Public Custom Event CreateNewWindow As CreateNewWindowEventHandler Implements IWebBrowser.CreateNewWindow
            AddHandler(value As CreateNewWindowEventHandler) : End AddHandler
            RemoveHandler(value As CreateNewWindowEventHandler) : End RemoveHandler
            RaiseEvent(sender As Object, e As CreateNewWindowEventArgs) : End RaiseEvent
        End Event
        Public Event Focus As EventHandler Implements IWebBrowser.Focus
        Public Event KeyDown As NodeEventHandler Implements IWebBrowser.KeyDown
        Public Event KeyPress As NodeEventHandler Implements IWebBrowser.KeyPress
        Public Event KeyUp As NodeEventHandler Implements IWebBrowser.KeyUp
        Public Event LoadCommited As LoadCommitedEventHandler Implements IWebBrowser.LoadCommited
        Public Event LoadFinished As LoadFinishedEventHandler Implements IWebBrowser.LoadFinished
        Public Event LoadStarted As LoadStartedEventHandler Implements IWebBrowser.LoadStarted
        Public Event MouseClick As NodeEventHandler Implements IWebBrowser.MouseClick
        Public Event MouseDoubleClick As NodeEventHandler Implements IWebBrowser.MouseDoubleClick
        Public Event MouseDown As NodeEventHandler Implements IWebBrowser.MouseDown
        Public Event MouseEnter As NodeEventHandler Implements IWebBrowser.MouseEnter
        Public Event MouseLeave As NodeEventHandler Implements IWebBrowser.MouseLeave
        Public Event MouseMove As NodeEventHandler Implements IWebBrowser.MouseMove
        Public Event MouseUp As NodeEventHandler Implements IWebBrowser.MouseUp
        Public Event NavigationRequested As NavigationRequestedEventHandler Implements IWebBrowser.NavigationRequested
        Public Event ProgressChanged As ProgressChangedEventHandler Implements IWebBrowser.ProgressChanged
        Public Event SecurityChanged As SecurityChangedEventHandler Implements IWebBrowser.SecurityChanged
        Public Event StatusChanged As StatusChangedEventHandler Implements IWebBrowser.StatusChanged
    End Class

End Namespace

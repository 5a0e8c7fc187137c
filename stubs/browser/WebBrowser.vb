' Stand-in for the browser engine behind Windows Forms' WebBrowser (the host's renderer, which
' Mono does not have here). Mono loads it through its own plug-in point: with
' MONO_BROWSER_ENGINE=webkit, Mono.WebBrowser.Manager loads the assembly "mono-webkit" (found on
' MONO_PATH) and creates Mono.WebKit.WebBrowser; stubs/run.sh builds it and sets both. It renders
' nothing: loading a page (Go, Render, Reload) raises LoadFinished, the page keeps what is written
' to it (Document.Write) or rendered (Render, DocumentText), and each change rewrites the HTML it
' holds to ZENROVEX_STUB_STATE/browser-N-NAME.html (N counts the browsers of the process, NAME is
' the control's name). Members that Windows Forms doesn't call do nothing.
Imports Mono.WebBrowser
Imports Mono.WebBrowser.DOM

Namespace Mono.WebKit
    Public Class WebBrowser
        Implements IWebBrowser, INavigation
        Shared numero As Integer
        ReadOnly n As Integer
        ReadOnly pagina As Pagina
        Dim handle As IntPtr
        Friend Html As String = "", Url As String = "about:blank"

        Public Sub New()
            numero += 1
            n = numero
            pagina = New Pagina(Me)
        End Sub

        Public Function Load(handle As IntPtr, width As Integer, height As Integer) As Boolean Implements IWebBrowser.Load
            Me.handle = handle
            Return True
        End Function

        ' A page loads: it holds html, its file is rewritten, then LoadFinished.
        Friend Sub Carica(html As String, url As String)
            Me.Html = html
            Me.Url = url
            Salva()
            RaiseEvent LoadFinished(Me, New LoadFinishedEventArgs(url))
        End Sub

        Friend Sub Salva()
            Dim controllo = Global.System.Windows.Forms.Control.FromHandle(handle)
            Dim nome = "browser-" & n & If(controllo Is Nothing, "", "-" & controllo.Name) & ".html"
            File.WriteAllText(Path.Combine(If(Environment.GetEnvironmentVariable("ZENROVEX_STUB_STATE"), "."), nome), Html)
        End Sub

        Public ReadOnly Property Document As IDocument Implements IWebBrowser.Document
            Get
                Return pagina
            End Get
        End Property

        Public ReadOnly Property Navigation As INavigation Implements IWebBrowser.Navigation
            Get
                Return Me
            End Get
        End Property

        Public Sub Go(url As String) Implements INavigation.Go
            ' Go keeps nothing from the URL: the page becomes empty and only Url changes, whereas
            ' a real engine fetches and renders the content the URL points to.
            Carica("", url)
        End Sub

        Public Sub Go(url As String, flags As LoadFlags) Implements INavigation.Go
            Go(url)
        End Sub

        Public Sub Render(html As String) Implements IWebBrowser.Render
            Carica(html, "about:blank")
        End Sub

        Public Sub Render(html As String, uri As String, contentType As String) Implements IWebBrowser.Render
            Carica(html, uri)
        End Sub

        Public Sub Render(data As Byte()) Implements IWebBrowser.Render
            Render(Text.Encoding.UTF8.GetString(data))
        End Sub

        Public Sub Reload() Implements INavigation.Reload
            ' Reload renders the HTML already held again, including anything added by
            ' Document.Write, under the same Url and rewrites its file; a real engine loads the
            ' page again from the URL.
            Carica(Html, Url)
        End Sub

        Public Sub Reload(opzione As ReloadOption) Implements INavigation.Reload
            Reload()
        End Sub

        Public Event LoadFinished As LoadFinishedEventHandler Implements IWebBrowser.LoadFinished

        ' What Windows Forms doesn't call, or calls for nothing to be done here.
        Public Sub Nulla() Implements IWebBrowser.Activate, IWebBrowser.Deactivate, IWebBrowser.FocusOut, IWebBrowser.Shutdown, INavigation.Home, INavigation.Stop
        End Sub
        ''' <summary>
        ''' The script is ignored and nothing on the page changes, while a real engine runs it
        ''' against the loaded document.
        ''' </summary>
        Public Sub ExecuteScript(script As String) Implements IWebBrowser.ExecuteScript
        End Sub
        Public Sub FocusIn(focus As FocusOption) Implements IWebBrowser.FocusIn
        End Sub
        Public Sub Resize(width As Integer, height As Integer) Implements IWebBrowser.Resize
        End Sub
        Public Sub Go(index As Integer) Implements INavigation.Go
        End Sub
        Public Sub Go(index As Integer, relative As Boolean) Implements INavigation.Go
        End Sub
        ''' <summary>
        ''' No navigation history is kept, so Back and Forward always give False, as do CanGoBack
        ''' and CanGoForward, and HistoryCount stays 0; a real engine records each page it loads and
        ''' can step back to it.
        ''' </summary>
        Public Function Falso() As Boolean Implements INavigation.Back, INavigation.Forward
            Return False
        End Function
        Public ReadOnly Property Initialized As Boolean = True Implements IWebBrowser.Initialized
        Public Property Offline As Boolean Implements IWebBrowser.Offline
        Public ReadOnly Property Window As IWindow Implements IWebBrowser.Window
        Public ReadOnly Property PuoNavigare As Boolean Implements INavigation.CanGoBack, INavigation.CanGoForward
        Public ReadOnly Property HistoryCount As Integer Implements INavigation.HistoryCount
        Public Event Alert As AlertEventHandler Implements IWebBrowser.Alert
        Public Event ContextMenuShown As ContextMenuEventHandler Implements IWebBrowser.ContextMenuShown
        ' Declared with its parameters: Visual Basic declares no event of a delegate type that returns a value.
        Public Event CreateNewWindow(sender As Object, e As CreateNewWindowEventArgs) Implements IWebBrowser.CreateNewWindow
        Public Event Focus As EventHandler Implements IWebBrowser.Focus
        Public Event Input As NodeEventHandler Implements IWebBrowser.KeyDown, IWebBrowser.KeyPress, IWebBrowser.KeyUp, IWebBrowser.MouseClick, IWebBrowser.MouseDoubleClick, IWebBrowser.MouseDown, IWebBrowser.MouseEnter, IWebBrowser.MouseLeave, IWebBrowser.MouseMove, IWebBrowser.MouseUp
        Public Event LoadCommited As LoadCommitedEventHandler Implements IWebBrowser.LoadCommited
        Public Event LoadStarted As LoadStartedEventHandler Implements IWebBrowser.LoadStarted
        Public Event NavigationRequested As NavigationRequestedEventHandler Implements IWebBrowser.NavigationRequested
        Public Event ProgressChanged As ProgressChangedEventHandler Implements IWebBrowser.ProgressChanged
        Public Event SecurityChanged As SecurityChangedEventHandler Implements IWebBrowser.SecurityChanged
        Public Event StatusChanged As StatusChangedEventHandler Implements IWebBrowser.StatusChanged
    End Class

    ' The page of a browser: its document and the document's element (DocumentText reads and sets
    ' the element's OuterHTML).
    Public Class Pagina
        Implements IDocument, IElement
        ReadOnly browser As WebBrowser

        Friend Sub New(browser As WebBrowser)
            Me.browser = browser
        End Sub

        Public Sub Write(text As String) Implements IDocument.Write
            browser.Html &= text
            browser.Salva()
        End Sub

        Public Property OuterHTML As String Implements IElement.OuterHTML
            Get
                Return browser.Html
            End Get
            Set(value As String)
                browser.Render(value)
            End Set
        End Property

        Public ReadOnly Property DocumentElement As IElement Implements IDocument.DocumentElement
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Url As String Implements IDocument.Url
            Get
                Return browser.Url
            End Get
        End Property

        ' What Windows Forms doesn't call, or calls for nothing to be done here.
        Public Property Vuoto As String Implements IDocument.ActiveLinkColor, IDocument.BackColor, IDocument.Background, IDocument.Charset, IDocument.Cookie, IDocument.ForeColor, IDocument.LinkColor, IDocument.Title, IDocument.VisitedLinkColor, IElement.InnerHTML, IElement.InnerText, IElement.OuterText, IElement.Style, INode.Value
            Get
                Return ""
            End Get
            Set(value As String)
            End Set
        End Property
        Public ReadOnly Property Nome As String = "" Implements IDocument.Domain, IElement.TagName, INode.LocalName
        Public ReadOnly Property Elementi As IElementCollection Implements IDocument.Anchors, IDocument.Applets, IDocument.Forms, IDocument.Images, IDocument.Links, IElement.All, IElement.Children
        Public ReadOnly Property Elemento As IElement Implements IDocument.Active, IDocument.Body, IElement.OffsetParent
        Public ReadOnly Property Nodo As INode Implements INode.FirstChild, INode.LastChild, INode.Next, INode.Parent, INode.Previous
        Public ReadOnly Property Misura As Integer Implements IElement.ClientHeight, IElement.ClientWidth, IElement.OffsetHeight, IElement.OffsetLeft, IElement.OffsetTop, IElement.OffsetWidth, IElement.ScrollHeight, IElement.ScrollWidth
        Public Property Posizione As Integer Implements IElement.ScrollLeft, IElement.ScrollTop, IElement.TabIndex
        Public Property Disabled As Boolean Implements IElement.Disabled
        Public ReadOnly Property DocType As IDocumentType Implements IDocument.DocType
        Public ReadOnly Property Implementation As IDOMImplementation Implements IDocument.Implementation
        Public ReadOnly Property Stylesheets As IStylesheetList Implements IDocument.Stylesheets
        Public ReadOnly Property Window As IWindow Implements IDocument.Window
        Public ReadOnly Property ContentStream As Stream Implements IElement.ContentStream
        Public ReadOnly Property AccessibleObject As IntPtr Implements INode.AccessibleObject
        Public ReadOnly Property Attributes As IAttributeCollection Implements INode.Attributes
        Public ReadOnly Property ChildNodes As INodeList Implements INode.ChildNodes
        Public ReadOnly Property Owner As IDocument Implements INode.Owner
        Public ReadOnly Property Type As NodeType = NodeType.Document Implements INode.Type
        Public Function CreateAttribute(name As String) As IAttribute Implements IDocument.CreateAttribute
            Return Nothing
        End Function
        ''' <summary>
        ''' No DOM is built from the held HTML, so CreateElement and GetElementById give Nothing for
        ''' any argument, even an id that appears in the page; a real document creates the element
        ''' or returns the matching one.
        ''' </summary>
        Public Function CreateElement(tagName As String) As IElement Implements IDocument.CreateElement, IDocument.GetElementById
            Return Nothing
        End Function
        Public Function GetElement(x As Integer, y As Integer) As IElement Implements IDocument.GetElement
            Return Nothing
        End Function
        Public Function GetElementsByTagName(id As String) As IElementCollection Implements IDocument.GetElementsByTagName, IElement.GetElementsByTagName
            Return Nothing
        End Function
        ''' <summary>
        ''' InvokeScript and GetAttribute share this body and give an empty string for any argument;
        ''' a real engine evaluates the script and returns its result, and reads the element's
        ''' actual attribute value.
        ''' </summary>
        Public Function InvokeScript(script As String) As String Implements IDocument.InvokeScript, IElement.GetAttribute
            Return ""
        End Function
        Public Function HasAttribute(name As String) As Boolean Implements IElement.HasAttribute
            Return False
        End Function
        Public Sub SetAttribute(name As String, value As String) Implements IElement.SetAttribute
        End Sub
        Public Sub Nulla() Implements IElement.Blur, IElement.Focus
        End Sub
        Public Sub ScrollIntoView(alignWithTop As Boolean) Implements IElement.ScrollIntoView
        End Sub
        Public Function AppendChild(child As IElement) As IElement Implements IElement.AppendChild
            Return Nothing
        End Function
        Public Function AppendChild(child As INode) As INode Implements INode.AppendChild, INode.RemoveChild
            Return Nothing
        End Function
        Public Function InsertBefore(newChild As INode, refChild As INode) As INode Implements INode.InsertBefore, INode.ReplaceChild
            Return Nothing
        End Function
        Public Sub AttachEventHandler(eventName As String, handler As [Delegate]) Implements INode.AttachEventHandler, INode.DetachEventHandler
        End Sub
        Public Sub AttachEventHandler(eventName As String, handler As EventHandler) Implements INode.AttachEventHandler, INode.DetachEventHandler
        End Sub
        Public Sub FireEvent(eventName As String) Implements INode.FireEvent
        End Sub
        Public Overrides Function Equals(obj As Object) As Boolean Implements INode.Equals
            Return MyBase.Equals(obj)
        End Function
        Public Overrides Function GetHashCode() As Integer Implements INode.GetHashCode, IDocument.GetHashCode, IElement.GetHashCode
            Return MyBase.GetHashCode()
        End Function
        Public Event LoadStopped As EventHandler Implements IDocument.LoadStopped
        Public Event NodoEvento As NodeEventHandler Implements INode.Click, INode.DoubleClick, INode.KeyDown, INode.KeyPress, INode.KeyUp, INode.MouseDown, INode.MouseEnter, INode.MouseLeave, INode.MouseMove, INode.MouseOver, INode.MouseUp, INode.OnBlur, INode.OnFocus
    End Class
End Namespace

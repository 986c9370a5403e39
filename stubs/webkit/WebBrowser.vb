' Stand-in for the browser engine that Mono's WebBrowser control loads when
' MONO_BROWSER_ENGINE=webkit: it renders nothing. Go fetches the page (http through the network
' stack, so a proxy setting reaches it; anything else as a file path), keeps its text as the
' document and shows that text in the control's window. The engine is its own document and
' document element. Members that nothing calls do nothing.
Imports System.Windows.Forms

Namespace Mono.WebKit
    Public Class WebBrowser
        Implements IWebBrowser, INavigation, IDocument, IElement

        Private html As String = ""
        Private address As String = "about:blank"
        Private ReadOnly view As New Label With {.Dock = DockStyle.Fill, .BackColor = Drawing.Color.White, .UseMnemonic = False}

        Public Function Load(handle As IntPtr, width As Integer, height As Integer) As Boolean Implements IWebBrowser.Load
            Control.FromHandle(handle).Controls.Add(view)
            Return True
        End Function

        Public Sub Go(url As String) Implements INavigation.Go
            address = If(url = "", "about:blank", url)
            RaiseEvent LoadStarted(Me, New LoadStartedEventArgs(address, ""))
            Try
                If url = "" Then
                    html = ""
                ElseIf url.Contains("://") Then
                    Using client As New Net.WebClient
                        html = client.DownloadString(url)
                    End Using
                Else
                    address = New Uri(IO.Path.GetFullPath(url)).AbsoluteUri
                    html = IO.File.ReadAllText(url)
                End If
            Catch ex As System.Exception
                html = ex.Message
            End Try
            view.Text = html
            RaiseEvent LoadCommited(Me, New LoadCommitedEventArgs(address))
            RaiseEvent LoadFinished(Me, New LoadFinishedEventArgs(address))
        End Sub

        Public Sub Go(url As String, flags As LoadFlags) Implements INavigation.Go
            Go(url)
        End Sub

        Public ReadOnly Property Navigation As INavigation Implements IWebBrowser.Navigation
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Document As IDocument Implements IWebBrowser.Document
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property DocumentElement As IElement Implements IDocument.DocumentElement
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Url As String Implements IDocument.Url
            Get
                Return address
            End Get
        End Property

        Public Property OuterHTML As String Implements IElement.OuterHTML
            Get
                Return html
            End Get
            Set(value As String)
                html = value
                view.Text = html
            End Set
        End Property

        Public Event LoadStarted As LoadStartedEventHandler Implements IWebBrowser.LoadStarted
        Public Event LoadCommited As LoadCommitedEventHandler Implements IWebBrowser.LoadCommited
        Public Event LoadFinished As LoadFinishedEventHandler Implements IWebBrowser.LoadFinished

        ' What follows is never raised or called by the program's pages.
        Public Event Alert As AlertEventHandler Implements IWebBrowser.Alert
        Public Event ContextMenuShown As ContextMenuEventHandler Implements IWebBrowser.ContextMenuShown
        Public Event NavigationRequested As NavigationRequestedEventHandler Implements IWebBrowser.NavigationRequested
        Public Event ProgressChanged As ProgressChangedEventHandler Implements IWebBrowser.ProgressChanged
        Public Event SecurityChanged As SecurityChangedEventHandler Implements IWebBrowser.SecurityChanged
        Public Event StatusChanged As StatusChangedEventHandler Implements IWebBrowser.StatusChanged
        Public Event Focused As EventHandler Implements IWebBrowser.Focus, IDocument.LoadStopped
        Public Event NodeEvent As NodeEventHandler Implements IWebBrowser.KeyDown, IWebBrowser.KeyPress, IWebBrowser.KeyUp,
            IWebBrowser.MouseClick, IWebBrowser.MouseDoubleClick, IWebBrowser.MouseDown, IWebBrowser.MouseEnter,
            IWebBrowser.MouseLeave, IWebBrowser.MouseMove, IWebBrowser.MouseUp, INode.Click, INode.DoubleClick,
            INode.KeyDown, INode.KeyPress, INode.KeyUp, INode.MouseDown, INode.MouseEnter, INode.MouseLeave,
            INode.MouseMove, INode.MouseOver, INode.MouseUp, INode.OnBlur, INode.OnFocus

        Public Event CreateNewWindow(sender As Object, e As CreateNewWindowEventArgs) Implements IWebBrowser.CreateNewWindow

        Public Sub NoAction() Implements IWebBrowser.Activate, IWebBrowser.Deactivate, IWebBrowser.FocusOut,
            IWebBrowser.Shutdown, INavigation.Home, INavigation.Reload, INavigation.Stop, IElement.Blur, IElement.Focus
        End Sub

        Public Sub NoAction(text As String) Implements IWebBrowser.ExecuteScript, IWebBrowser.Render, IDocument.Write,
            INode.FireEvent
        End Sub

        Public Sub NoAction(width As Integer, height As Integer) Implements IWebBrowser.Resize
        End Sub

        Public Sub NoAction(focus As FocusOption) Implements IWebBrowser.FocusIn
        End Sub

        Public Sub NoAction(data As Byte()) Implements IWebBrowser.Render
        End Sub

        Public Sub NoAction(html As String, uri As String, contentType As String) Implements IWebBrowser.Render
        End Sub

        Public Sub NoAction(index As Integer) Implements INavigation.Go
        End Sub

        Public Sub NoAction(index As Integer, relative As Boolean) Implements INavigation.Go
        End Sub

        Public Sub NoAction(opt As ReloadOption) Implements INavigation.Reload
        End Sub

        Public Sub NoAction(alignWithTop As Boolean) Implements IElement.ScrollIntoView
        End Sub

        Public Sub NoAction(name As String, value As String) Implements IElement.SetAttribute
        End Sub

        Public Sub NoAction(eventName As String, handler As [Delegate]) Implements INode.AttachEventHandler, INode.DetachEventHandler
        End Sub

        Public Sub NoAction(eventName As String, handler As EventHandler) Implements INode.AttachEventHandler, INode.DetachEventHandler
        End Sub

        Public Function NoFlag() As Boolean Implements INavigation.Back, INavigation.Forward
            Return False
        End Function

        Public Function NoFlag(name As String) As Boolean Implements IElement.HasAttribute
            Return False
        End Function

        Public Function NoText(text As String) As String Implements IDocument.InvokeScript, IElement.GetAttribute
            Return ""
        End Function

        Public Function NoAttribute(name As String) As IAttribute Implements IDocument.CreateAttribute
            Return Nothing
        End Function

        ''' <summary>
        ''' Any id gives Nothing in this stub, where a real document returns the element that
        ''' carries that id.
        ''' </summary>
        Public Function NoElement(name As String) As IElement Implements IDocument.CreateElement, IDocument.GetElementById
            Return Nothing
        End Function

        Public Function NoElement(x As Integer, y As Integer) As IElement Implements IDocument.GetElement
            Return Nothing
        End Function

        Public Function NoElement(child As IElement) As IElement Implements IElement.AppendChild
            Return Nothing
        End Function

        Public Function NoElements(name As String) As IElementCollection Implements IDocument.GetElementsByTagName, IElement.GetElementsByTagName
            Return Nothing
        End Function

        Public Function NoNode(child As INode) As INode Implements INode.AppendChild, INode.RemoveChild
            Return Nothing
        End Function

        Public Function NoNode(newChild As INode, oldChild As INode) As INode Implements INode.InsertBefore, INode.ReplaceChild
            Return Nothing
        End Function

        Public Overrides Function Equals(obj As Object) As Boolean Implements INode.Equals
            Return MyBase.Equals(obj)
        End Function

        Public Overrides Function GetHashCode() As Integer Implements INode.GetHashCode, IDocument.GetHashCode, IElement.GetHashCode
            Return MyBase.GetHashCode()
        End Function

        Public Property UnusedFlag As Boolean Implements IWebBrowser.Offline, IElement.Disabled
        Public Property UnusedNumber As Integer Implements IElement.ScrollLeft, IElement.ScrollTop, IElement.TabIndex,
            INavigation.HistoryCount, IElement.ClientHeight, IElement.ClientWidth, IElement.OffsetHeight,
            IElement.OffsetLeft, IElement.OffsetTop, IElement.OffsetWidth, IElement.ScrollHeight, IElement.ScrollWidth
        ''' <summary>
        ''' All of these members share one stored string, so setting Title also changes what Cookie,
        ''' InnerHTML, Style and the others return. A real DOM document keeps each of these apart.
        ''' </summary>
        Public Property UnusedText As String Implements IDocument.ActiveLinkColor, IDocument.BackColor, IDocument.Background,
            IDocument.Charset, IDocument.Cookie, IDocument.ForeColor, IDocument.LinkColor, IDocument.Title,
            IDocument.VisitedLinkColor, IElement.InnerHTML, IElement.InnerText, IElement.OuterText, IElement.Style, INode.Value,
            IDocument.Domain, IElement.TagName, INode.LocalName
        Public ReadOnly Property Initialized As Boolean = True Implements IWebBrowser.Initialized
        Public ReadOnly Property Window As IWindow Implements IWebBrowser.Window, IDocument.Window
        Public ReadOnly Property CanGoBack As Boolean Implements INavigation.CanGoBack, INavigation.CanGoForward
        Public ReadOnly Property UnusedElement As IElement Implements IDocument.Active, IDocument.Body, IElement.OffsetParent
        Public ReadOnly Property UnusedElements As IElementCollection Implements IDocument.Anchors, IDocument.Applets,
            IDocument.Forms, IDocument.Images, IDocument.Links, IElement.All, IElement.Children
        Public ReadOnly Property DocType As IDocumentType Implements IDocument.DocType
        Public ReadOnly Property Implementation As IDOMImplementation Implements IDocument.Implementation
        Public ReadOnly Property Stylesheets As IStylesheetList Implements IDocument.Stylesheets
        Public ReadOnly Property ContentStream As IO.Stream Implements IElement.ContentStream
        Public ReadOnly Property AccessibleObject As IntPtr Implements INode.AccessibleObject
        Public ReadOnly Property Attributes As IAttributeCollection Implements INode.Attributes
        Public ReadOnly Property ChildNodes As INodeList Implements INode.ChildNodes
        Public ReadOnly Property UnusedNode As INode Implements INode.FirstChild, INode.LastChild, INode.Next, INode.Parent, INode.Previous
        Public ReadOnly Property Owner As IDocument Implements INode.Owner
        Public ReadOnly Property Type As NodeType Implements INode.Type
    End Class
End Namespace

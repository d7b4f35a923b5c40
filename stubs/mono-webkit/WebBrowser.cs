// Stand-in browser engine for Mono's System.Windows.Forms.WebBrowser, whose own engine
// (Gecko) is not packaged here. Mono loads it when MONO_BROWSER_ENGINE=webkit and this
// assembly (mono-webkit) is on MONO_PATH. It renders nothing: it keeps the page it is given
// (WebBrowser.DocumentText writes and reads Document.DocumentElement.OuterHTML), raises
// LoadFinished when a page arrives, and keeps the document's BackColor. Members that
// nothing here calls throw NotImplementedException.
using System;
using System.IO;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;

namespace Mono.WebKit
{
    public class WebBrowser : IWebBrowser
    {
        readonly Document document;

        public WebBrowser()
        {
            document = new Document(this);
        }

        internal void OnPageArrived()
        {
            LoadFinished?.Invoke(this, new LoadFinishedEventArgs("about:blank"));
        }

        internal static System.Exception Missing => new NotImplementedException("not part of the stand-in browser engine");

        /// <summary>
        /// Reports success without using the handle or size, where Mono's Gecko engine builds its
        /// view inside that window.
        /// </summary>
        public bool Load(IntPtr handle, int width, int height) => true;
        public void Shutdown() { }
        public void FocusIn(FocusOption focus) { }
        public void FocusOut() { }
        public void Activate() { }
        public void Deactivate() { }
        public void Resize(int width, int height) { }
        public void Render(byte[] data) => throw Missing;
        public void Render(string html) => throw Missing;
        public void Render(string html, string uri, string contentType) => throw Missing;
        public void ExecuteScript(string script) => throw Missing;
        public bool Initialized => true;
        public IWindow Window => throw Missing;
        public IDocument Document => document;
        public bool Offline { get; set; }
        public INavigation Navigation => throw Missing;

        public event NodeEventHandler KeyDown, KeyPress, KeyUp, MouseClick, MouseDoubleClick, MouseDown,
            MouseEnter, MouseLeave, MouseMove, MouseUp;
        public event EventHandler Focus;
        public event CreateNewWindowEventHandler CreateNewWindow;
        public event AlertEventHandler Alert;
        public event LoadStartedEventHandler LoadStarted;
        public event LoadCommitedEventHandler LoadCommited;
        public event ProgressChangedEventHandler ProgressChanged;
        public event LoadFinishedEventHandler LoadFinished;
        public event StatusChangedEventHandler StatusChanged;
        public event SecurityChangedEventHandler SecurityChanged;
        public event ContextMenuEventHandler ContextMenuShown;
        public event NavigationRequestedEventHandler NavigationRequested;
    }

    public class Document : Node, IDocument
    {
        readonly Element documentElement;

        internal Document(WebBrowser browser)
        {
            documentElement = new Element(browser);
        }

        public IElement DocumentElement => documentElement;
        public string BackColor { get; set; } = "";

        public IAttribute CreateAttribute(string name) => throw WebBrowser.Missing;
        public IElement CreateElement(string tagName) => throw WebBrowser.Missing;
        public IElement GetElementById(string id) => throw WebBrowser.Missing;
        public IElement GetElement(int x, int y) => throw WebBrowser.Missing;
        public IElementCollection GetElementsByTagName(string name) => throw WebBrowser.Missing;
        public void Write(string text) => throw WebBrowser.Missing;
        public string InvokeScript(string script) => throw WebBrowser.Missing;
        public IElement Active => throw WebBrowser.Missing;
        public string ActiveLinkColor { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public IElementCollection Anchors => throw WebBrowser.Missing;
        public IElementCollection Applets => throw WebBrowser.Missing;
        public string Background { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public IElement Body => throw WebBrowser.Missing;
        public string Charset { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public string Cookie { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public IDocumentType DocType => throw WebBrowser.Missing;
        public string Domain => throw WebBrowser.Missing;
        public string ForeColor { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public IElementCollection Forms => throw WebBrowser.Missing;
        public IElementCollection Images => throw WebBrowser.Missing;
        public IDOMImplementation Implementation => throw WebBrowser.Missing;
        public string LinkColor { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public IElementCollection Links => throw WebBrowser.Missing;
        public IStylesheetList Stylesheets => throw WebBrowser.Missing;
        public string Title { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public string Url => throw WebBrowser.Missing;
        public string VisitedLinkColor { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public IWindow Window => throw WebBrowser.Missing;
        public event EventHandler LoadStopped;
    }

    public class Element : Node, IElement
    {
        readonly WebBrowser browser;
        string page = "";

        internal Element(WebBrowser browser)
        {
            this.browser = browser;
        }

        public string OuterHTML
        {
            get => page;
            // The text is kept and returned verbatim and LoadFinished is raised at once inside
            // this setter, always with about:blank; a real DOM parses outerHTML and serializes it
            // anew when it is read.
            set { page = value ?? ""; browser.OnPageArrived(); }
        }

        public IElement AppendChild(IElement child) => throw WebBrowser.Missing;
        public void Blur() => throw WebBrowser.Missing;
        public void Focus() => throw WebBrowser.Missing;
        public bool HasAttribute(string name) => throw WebBrowser.Missing;
        public string GetAttribute(string name) => throw WebBrowser.Missing;
        public IElementCollection GetElementsByTagName(string name) => throw WebBrowser.Missing;
        public void ScrollIntoView(bool alignWithTop) => throw WebBrowser.Missing;
        public void SetAttribute(string name, string value) => throw WebBrowser.Missing;
        public IElementCollection All => throw WebBrowser.Missing;
        public IElementCollection Children => throw WebBrowser.Missing;
        public int ClientWidth => throw WebBrowser.Missing;
        public int ClientHeight => throw WebBrowser.Missing;
        public int ScrollHeight => throw WebBrowser.Missing;
        public int ScrollWidth => throw WebBrowser.Missing;
        public int ScrollLeft { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public int ScrollTop { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public int OffsetHeight => throw WebBrowser.Missing;
        public int OffsetWidth => throw WebBrowser.Missing;
        public int OffsetLeft => throw WebBrowser.Missing;
        public int OffsetTop => throw WebBrowser.Missing;
        public IElement OffsetParent => throw WebBrowser.Missing;
        public string InnerText { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public string InnerHTML { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public string OuterText { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public string Style { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public int TabIndex { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public string TagName => throw WebBrowser.Missing;
        public bool Disabled { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public Stream ContentStream => throw WebBrowser.Missing;
    }

    public abstract class Node : INode
    {
        public INode InsertBefore(INode child, INode refChild) => throw WebBrowser.Missing;
        public INode ReplaceChild(INode child, INode oldChild) => throw WebBrowser.Missing;
        public INode RemoveChild(INode child) => throw WebBrowser.Missing;
        public INode AppendChild(INode child) => throw WebBrowser.Missing;
        public void FireEvent(string eventName) => throw WebBrowser.Missing;
        public void AttachEventHandler(string eventName, EventHandler handler) => throw WebBrowser.Missing;
        public void DetachEventHandler(string eventName, EventHandler handler) => throw WebBrowser.Missing;
        public void AttachEventHandler(string eventName, Delegate handler) => throw WebBrowser.Missing;
        public void DetachEventHandler(string eventName, Delegate handler) => throw WebBrowser.Missing;
        public IAttributeCollection Attributes => throw WebBrowser.Missing;
        public INodeList ChildNodes => throw WebBrowser.Missing;
        public INode FirstChild => throw WebBrowser.Missing;
        public INode LastChild => throw WebBrowser.Missing;
        public string LocalName => throw WebBrowser.Missing;
        public INode Next => throw WebBrowser.Missing;
        public IDocument Owner => throw WebBrowser.Missing;
        public INode Parent => throw WebBrowser.Missing;
        public INode Previous => throw WebBrowser.Missing;
        public NodeType Type => throw WebBrowser.Missing;
        public string Value { get => throw WebBrowser.Missing; set => throw WebBrowser.Missing; }
        public IntPtr AccessibleObject => throw WebBrowser.Missing;

        public event NodeEventHandler Click, DoubleClick, KeyDown, KeyPress, KeyUp, MouseDown, MouseEnter,
            MouseLeave, MouseMove, MouseOver, MouseUp, OnFocus, OnBlur;
    }
}

// Stand-in for a browser engine (no renderer is rebuilt here). Mono's System.Windows.Forms.WebBrowser
// loads the assembly "mono-webkit" and creates Mono.WebKit.WebBrowser when MONO_BROWSER_ENGINE=webkit.
// This one fetches pages (about:blank, http, https through HttpWebRequest, file) and keeps their HTML
// text, so Navigating (with Cancel), DocumentCompleted, Document.Write, Body.InnerHtml, DocumentTitle,
// DocumentText, Url and Refresh work for DreamNote's four browsers. Nothing is drawn and nothing is
// clicked: a link is followed by calling Navigate with its address. Members DreamNote does not reach
// throw NotImplementedException.
using System;
using System.IO;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;
using Forms = System.Windows.Forms;

#pragma warning disable 67 // events WinForms subscribes to but this engine never raises

namespace Mono.WebKit
{
    public class WebBrowser : IWebBrowser, INavigation
    {
        internal static System.Exception No() { return new NotImplementedException(); }

        Forms.WebBrowser host;
        Page page;
        int loadNumber;
        bool cancelled;

        public bool Load(IntPtr handle, int width, int height)
        {
            host = (Forms.WebBrowser)Forms.Control.FromHandle(handle);
            // Mono's WebBrowser.DocumentTitle answers only after Document was read once for the
            // page, so it is read first thing when a page completes (this handler is the first).
            host.DocumentCompleted += delegate { var read = host.Document; };
            return true;
        }

        public void Go(string url)
        {
            // Mono's WebBrowser raises Navigating with its own event arguments and copies no Cancel
            // back, so a handler put last on that event reads it.
            cancelled = false;
            host.Navigating -= ReadCancel;
            host.Navigating += ReadCancel;
            LoadStartedEventArgs e = new LoadStartedEventArgs(url, "");
            if (LoadStarted != null) LoadStarted(this, e);
            if (!e.Cancel && !cancelled) Start(url);
        }

        void ReadCancel(object sender, Forms.WebBrowserNavigatingEventArgs e) { cancelled = e.Cancel; }

        // A page that Document.Write filled is not loaded again, so it raises no second DocumentCompleted.
        public void Reload(ReloadOption option) { if (page != null && !page.Written) Start(page.Url); }
        public void Reload() { Reload(ReloadOption.None); }
        public void Stop() { loadNumber++; }
        public void Shutdown() { loadNumber++; }

        void Start(string url)
        {
            int number = ++loadNumber;
            ThreadPool.QueueUserWorkItem(delegate
            {
                string address = url;
                string html = Fetch(ref address);
                try { host.BeginInvoke((Action)delegate { Finish(number, address, html); }); }
                catch (InvalidOperationException) { } // the control is gone
            });
        }

        void Finish(int number, string url, string html)
        {
            if (number != loadNumber) return; // a later Navigate, Stop or Dispose came first
            page = new Page(url, html);
            if (LoadCommited != null) LoadCommited(this, new LoadCommitedEventArgs(url));
            if (LoadFinished != null) LoadFinished(this, new LoadFinishedEventArgs(url));
        }

        static string Fetch(ref string url)
        {
            if (url == "about:blank") return "<html><head></head><body></body></html>";
            try
            {
                WebResponse response;
                try { response = WebRequest.Create(url).GetResponse(); }
                catch (WebException ex) { if (ex.Response == null) throw; response = ex.Response; } // e.g. a 404 page
                using (response)
                {
                    url = response.ResponseUri.AbsoluteUri;
                    Match charset = Regex.Match(response.ContentType ?? "", "charset=([^;]+)", RegexOptions.IgnoreCase);
                    Encoding encoding = charset.Success ? Encoding.GetEncoding(charset.Groups[1].Value.Trim(' ', '"')) : Encoding.UTF8;
                    using (StreamReader reader = new StreamReader(response.GetResponseStream(), encoding))
                        return reader.ReadToEnd();
                }
            }
            catch (System.Exception ex)
            {
                string message = WebUtility.HtmlEncode(ex.Message);
                return "<html><head><title>" + message + "</title></head><body>" + message + "</body></html>";
            }
        }

        public IDocument Document { get { return page; } }
        public INavigation Navigation { get { return this; } }
        public bool Initialized { get { return true; } }
        public bool Offline { get { return false; } set { throw No(); } }
        public bool CanGoBack { get { return false; } }
        public bool CanGoForward { get { return false; } }
        public void Resize(int width, int height) { }
        public void Activate() { }
        public void Deactivate() { }
        public void FocusIn(FocusOption focus) { }
        public void FocusOut() { }

        public IWindow Window { get { throw No(); } }
        public int HistoryCount { get { throw No(); } }
        public void Render(byte[] data) { throw No(); }
        public void Render(string html) { throw No(); }
        public void Render(string html, string uri, string contentType) { throw No(); }
        public void ExecuteScript(string script) { throw No(); }
        public bool Back() { throw No(); }
        public bool Forward() { throw No(); }
        public void Home() { throw No(); }
        public void Go(int index) { throw No(); }
        public void Go(int index, bool relative) { throw No(); }
        public void Go(string url, LoadFlags flags) { throw No(); }

        public event NodeEventHandler KeyDown, KeyPress, KeyUp, MouseClick, MouseDoubleClick, MouseDown, MouseEnter, MouseLeave, MouseMove, MouseUp;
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

    // The loaded page: its address and HTML text.
    class Page : Node, IDocument
    {
        internal string Html;
        internal bool Written;

        public Page(string url, string html) { Url = url; Html = html; }

        public string Url { get; private set; }

        // The first Write after a load starts a new document, as document.write does; later ones append.
        public void Write(string text)
        {
            if (!Written) Html = "";
            Written = true;
            Html += text;
        }

        public string Title
        {
            get
            {
                Match title = Regex.Match(Html, "<title[^>]*>(.*?)</title>", RegexOptions.Singleline | RegexOptions.IgnoreCase);
                return title.Success ? WebUtility.HtmlDecode(title.Groups[1].Value.Trim()) : "";
            }
            set { throw WebBrowser.No(); }
        }

        public IElement Body { get { return new Element(this, true); } }
        public IElement DocumentElement { get { return new Element(this, false); } }

        public IElement Active { get { throw WebBrowser.No(); } }
        public string ActiveLinkColor { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public IElementCollection Anchors { get { throw WebBrowser.No(); } }
        public IElementCollection Applets { get { throw WebBrowser.No(); } }
        public string Background { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public string BackColor { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public string Charset { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public string Cookie { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public IDocumentType DocType { get { throw WebBrowser.No(); } }
        public string Domain { get { throw WebBrowser.No(); } }
        public string ForeColor { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public IElementCollection Forms { get { throw WebBrowser.No(); } }
        public IElementCollection Images { get { throw WebBrowser.No(); } }
        public IDOMImplementation Implementation { get { throw WebBrowser.No(); } }
        public string LinkColor { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public IElementCollection Links { get { throw WebBrowser.No(); } }
        public IStylesheetList Stylesheets { get { throw WebBrowser.No(); } }
        public string VisitedLinkColor { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public IWindow Window { get { throw WebBrowser.No(); } }
        public IAttribute CreateAttribute(string name) { throw WebBrowser.No(); }
        public IElement CreateElement(string tagName) { throw WebBrowser.No(); }
        public IElement GetElementById(string id) { throw WebBrowser.No(); }
        public IElement GetElement(int x, int y) { throw WebBrowser.No(); }
        public IElementCollection GetElementsByTagName(string id) { throw WebBrowser.No(); }
        public string InvokeScript(string script) { throw WebBrowser.No(); }
        public event EventHandler LoadStopped;
    }

    // The page's <body> (its inner HTML) or the whole page (its outer HTML), read from the page's text.
    class Element : Node, IElement
    {
        static readonly Regex BodyPart = new Regex("<body[^>]*>(.*)</body>", RegexOptions.Singleline | RegexOptions.IgnoreCase);
        readonly Page page;
        readonly bool body;

        public Element(Page page, bool body) { this.page = page; this.body = body; }

        public string InnerHTML
        {
            get
            {
                if (!body) throw WebBrowser.No();
                Match m = BodyPart.Match(page.Html);
                return m.Success ? m.Groups[1].Value : page.Html; // without a <body> tag the whole text is the body
            }
            set
            {
                if (!body) throw WebBrowser.No();
                Group g = BodyPart.Match(page.Html).Groups[1];
                page.Html = g.Success ? page.Html.Substring(0, g.Index) + value + page.Html.Substring(g.Index + g.Length) : value;
            }
        }

        public string OuterHTML
        {
            get { if (body) throw WebBrowser.No(); return page.Html; }
            set { if (body) throw WebBrowser.No(); page.Html = value; }
        }

        public IElementCollection All { get { throw WebBrowser.No(); } }
        public IElementCollection Children { get { throw WebBrowser.No(); } }
        public int ClientWidth { get { throw WebBrowser.No(); } }
        public int ClientHeight { get { throw WebBrowser.No(); } }
        public int ScrollHeight { get { throw WebBrowser.No(); } }
        public int ScrollWidth { get { throw WebBrowser.No(); } }
        public int ScrollLeft { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public int ScrollTop { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public int OffsetHeight { get { throw WebBrowser.No(); } }
        public int OffsetWidth { get { throw WebBrowser.No(); } }
        public int OffsetLeft { get { throw WebBrowser.No(); } }
        public int OffsetTop { get { throw WebBrowser.No(); } }
        public IElement OffsetParent { get { throw WebBrowser.No(); } }
        public string InnerText { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public string OuterText { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public string Style { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public int TabIndex { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public string TagName { get { throw WebBrowser.No(); } }
        public bool Disabled { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public Stream ContentStream { get { throw WebBrowser.No(); } }
        public IElement AppendChild(IElement child) { throw WebBrowser.No(); }
        public void Blur() { throw WebBrowser.No(); }
        public void Focus() { throw WebBrowser.No(); }
        public bool HasAttribute(string name) { throw WebBrowser.No(); }
        public string GetAttribute(string name) { throw WebBrowser.No(); }
        public IElementCollection GetElementsByTagName(string id) { throw WebBrowser.No(); }
        public void ScrollIntoView(bool alignWithTop) { throw WebBrowser.No(); }
        public void SetAttribute(string name, string value) { throw WebBrowser.No(); }
    }

    // What a page and an element share. Its events can be joined (HtmlElement.MouseMove) but never fire.
    abstract class Node : INode
    {
        public IAttributeCollection Attributes { get { throw WebBrowser.No(); } }
        public INodeList ChildNodes { get { throw WebBrowser.No(); } }
        public INode FirstChild { get { throw WebBrowser.No(); } }
        public INode LastChild { get { throw WebBrowser.No(); } }
        public string LocalName { get { throw WebBrowser.No(); } }
        public INode Next { get { throw WebBrowser.No(); } }
        public IDocument Owner { get { throw WebBrowser.No(); } }
        public INode Parent { get { throw WebBrowser.No(); } }
        public INode Previous { get { throw WebBrowser.No(); } }
        public NodeType Type { get { throw WebBrowser.No(); } }
        public string Value { get { throw WebBrowser.No(); } set { throw WebBrowser.No(); } }
        public IntPtr AccessibleObject { get { throw WebBrowser.No(); } }
        public INode InsertBefore(INode newChild, INode refChild) { throw WebBrowser.No(); }
        public INode ReplaceChild(INode newChild, INode oldChild) { throw WebBrowser.No(); }
        public INode RemoveChild(INode child) { throw WebBrowser.No(); }
        public INode AppendChild(INode child) { throw WebBrowser.No(); }
        public void FireEvent(string eventName) { throw WebBrowser.No(); }
        public void AttachEventHandler(string eventName, EventHandler handler) { throw WebBrowser.No(); }
        public void DetachEventHandler(string eventName, EventHandler handler) { throw WebBrowser.No(); }
        public void AttachEventHandler(string eventName, Delegate handler) { throw WebBrowser.No(); }
        public void DetachEventHandler(string eventName, Delegate handler) { throw WebBrowser.No(); }
        public event NodeEventHandler Click, DoubleClick, KeyDown, KeyPress, KeyUp, MouseDown, MouseEnter, MouseLeave, MouseMove, MouseOver, MouseUp, OnFocus, OnBlur;
    }
}

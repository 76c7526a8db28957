// Stand-in for a browser engine: Mono's WebBrowser creates Mono.WebKit.WebBrowser from the assembly
// mono-webkit when MONO_BROWSER_ENGINE=webkit. A renderer is not rebuilt here: Go fetches the page
// with one plain GET and reports it started and committed, so WebBrowser.Url reads it back; nothing
// is drawn. It is C#, as Visual Basic cannot declare IWebBrowser's CreateNewWindow event (its
// delegate returns Boolean: error BC31084).
using System;
using System.Net;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;

namespace Mono.WebKit
{
    public class WebBrowser : IWebBrowser, INavigation
    {
        public bool Load(IntPtr handle, int width, int height) { return true; }
        public bool Initialized { get { return true; } }
        public IWindow Window { get { return null; } }
        public IDocument Document { get { return null; } }
        public INavigation Navigation { get { return this; } }

        public void Go(string url)
        {
            if (LoadStarted != null) LoadStarted(this, new LoadStartedEventArgs(url, null));
            try { new WebClient().DownloadString(url); }
            catch (WebException) { }
            if (LoadCommited != null) LoadCommited(this, new LoadCommitedEventArgs(url));
        }

        public void Go(string url, LoadFlags flags) { Go(url); }

        public void Shutdown() { }
        public void FocusIn(FocusOption focus) { }
        public void FocusOut() { }
        public void Activate() { }
        public void Deactivate() { }
        public void Resize(int width, int height) { }
        public void Render(byte[] data) { }
        public void Render(string html) { }
        public void Render(string html, string uri, string contentType) { }
        public void ExecuteScript(string script) { }
        public bool Offline { get; set; }
        public bool CanGoBack { get { return false; } }
        public bool CanGoForward { get { return false; } }
        public bool Back() { return false; }
        public bool Forward() { return false; }
        public void Home() { }
        public void Reload() { }
        public void Reload(ReloadOption option) { }
        public void Stop() { }
        public void Go(int index) { }
        public void Go(int index, bool relative) { }
        public int HistoryCount { get { return 0; } }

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
}

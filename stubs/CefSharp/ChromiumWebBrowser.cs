// Stand-in for CefSharp.WinForms (ChromiumWebBrowser, CefSettings). A browser engine can't be had
// here: the control is a plain, empty WinForms control that keeps the address it is asked to load
// and raises the load events for it (address changed, loading, main frame start and end, loaded),
// without fetching or drawing the page. No page means no scripts: ExecuteScriptAsync runs nothing,
// and the console, status, title and script-message events are never raised.
using System;
using System.Windows.Forms;

namespace CefSharp.WinForms
{
    public class CefSettings { }

    public class ChromiumWebBrowser : Control
    {
        private sealed class MainFrame : IFrame
        {
            public bool IsMain => true;
        }

        public string Address { get; private set; }
        public bool IsBrowserInitialized { get; private set; }
        public bool ActivateBrowserOnCreation { get; set; }

        public event EventHandler IsBrowserInitializedChanged;
        public event EventHandler<AddressChangedEventArgs> AddressChanged;
        public event EventHandler<LoadingStateChangedEventArgs> LoadingStateChanged;
        public event EventHandler<FrameLoadStartEventArgs> FrameLoadStart;
        public event EventHandler<FrameLoadEndEventArgs> FrameLoadEnd;
#pragma warning disable CS0067 // raised only by a page, and there is none
        public event EventHandler<ConsoleMessageEventArgs> ConsoleMessage;
        public event EventHandler<StatusMessageEventArgs> StatusMessage;
        public event EventHandler<TitleChangedEventArgs> TitleChanged;
        public event EventHandler<JavascriptMessageReceivedEventArgs> JavascriptMessageReceived;
#pragma warning restore CS0067

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (IsBrowserInitialized) return;
            IsBrowserInitialized = true;
            IsBrowserInitializedChanged?.Invoke(this, EventArgs.Empty);
        }

        public void Load(string url)
        {
            Address = url;
            AddressChanged?.Invoke(this, new AddressChangedEventArgs());
            LoadingStateChanged?.Invoke(this, new LoadingStateChangedEventArgs(true));
            FrameLoadStart?.Invoke(this, new FrameLoadStartEventArgs());
            FrameLoadEnd?.Invoke(this, new FrameLoadEndEventArgs(new MainFrame()));
            LoadingStateChanged?.Invoke(this, new LoadingStateChangedEventArgs(false));
        }

        public void ExecuteScriptAsync(string script) { }
    }
}

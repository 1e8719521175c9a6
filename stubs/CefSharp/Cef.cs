// Stand-in for CefSharp (namespace CefSharp): the process-wide start and stop of the embedded
// Chromium, and the arguments of the browser's events. There is no Chromium here; see
// ChromiumWebBrowser.cs.
using System;

namespace CefSharp
{
    public static class Cef
    {
        public static bool IsInitialized { get; private set; }

        public static bool Initialize(WinForms.CefSettings settings)
        {
            IsInitialized = true;
            return true;
        }

        public static void ShutdownWithoutChecks()
        {
            IsInitialized = false;
        }
    }

    public interface IFrame
    {
        bool IsMain { get; }
    }

    public class AddressChangedEventArgs : EventArgs { }

    public class ConsoleMessageEventArgs : EventArgs { }

    public class StatusMessageEventArgs : EventArgs { }

    public class TitleChangedEventArgs : EventArgs { }

    public class FrameLoadStartEventArgs : EventArgs { }

    public class FrameLoadEndEventArgs : EventArgs
    {
        public FrameLoadEndEventArgs(IFrame frame) { Frame = frame; }
        public IFrame Frame { get; }
    }

    public class LoadingStateChangedEventArgs : EventArgs
    {
        public LoadingStateChangedEventArgs(bool isLoading) { IsLoading = isLoading; }
        public bool IsLoading { get; }
    }

    public class JavascriptMessageReceivedEventArgs : EventArgs
    {
        public JavascriptMessageReceivedEventArgs(string message) { Message = message; }
        public string Message { get; }
    }
}

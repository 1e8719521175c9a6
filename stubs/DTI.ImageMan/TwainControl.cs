// Stand-in for DTI ImageMan's TWAIN scanner control (DTI.ImageMan.Twain). A scanner is a device
// that this machine does not have: the control finds no scanner, so selecting one or scanning
// reports that, and no page is ever scanned.
using System;
using System.ComponentModel;
using System.Drawing;

namespace DTI.ImageMan.Twain
{
    public enum TwainVersion { TWVersion_1_9, v20 }

    public class PageScannedEventArgs : EventArgs { }

    public class TwainSource
    {
        public string ProductName => string.Empty;
    }

    public class TwainControl : Component, ISupportInitialize
    {
#pragma warning disable CS0067 // no page is ever scanned, so these never fire
        public event EventHandler<PageScannedEventArgs> PageScanned;
        public event EventHandler ScanCancelled;
        public event EventHandler ScanCloseRequest;
        public event EventHandler ScanComplete;
#pragma warning restore CS0067

        public string RegistrationKey { get; set; }
        public TwainVersion UseTwainVersion { get; set; }
        public int MaxPages { get; set; }

        /// <summary>The selected scanner; there is none.</summary>
        public TwainSource CurrentSource => null;

        public void SelectScanner() => throw NoScanner();

        public Image ScanPage() => throw NoScanner();

        public void CloseSource() { }

        public void BeginInit() { }
        public void EndInit() { }

        private static InvalidOperationException NoScanner() =>
            new InvalidOperationException("No TWAIN scanner was found on this machine.");
    }
}

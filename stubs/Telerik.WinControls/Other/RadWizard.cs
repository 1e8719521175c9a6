// Stands in for Telerik UI for WinForms: RadWizard. Each page's ContentArea is a panel among the
// wizard's controls; only the selected page's panel shows, with the page's Title and Header drawn
// above it. The command area at the bottom is real buttons (Back, Next, Finish, Cancel, Help) that
// show their elements' Text and Visibility; a click raises the element's Click, and Back / Next
// move to the page before / after, raising SelectedPageChanging (which can cancel the move). Back
// shows past the first page, Next before the last page, Finish on the last page.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadWizard : RadControl
    {
        private const int CommandAreaHeight = 48;
        private WizardPage selectedPage;
        private readonly Button[] buttons = new Button[5];

        public RadWizard()
        {
            Pages = new WizardPageCollection(this);
            CommandArea = new WizardCommandArea();
            var elements = CommandArea.Buttons;
            for (int i = 0; i < buttons.Length; i++)
            {
                var element = elements[i];
                var button = new Button { Text = element.Text, Size = new Size(90, 26), Anchor = AnchorStyles.Bottom | AnchorStyles.Right };
                button.Click += (s, e) => OnCommandClick(element);
                element.PropertyChanged += (s, e) => UpdateCommandArea();
                buttons[i] = button;
                Controls.Add(button);
            }
            UpdateCommandArea();
        }

        public WizardPageCollection Pages { get; }
        public WizardCommandArea CommandArea { get; }
        public RadButtonElement BackButton => CommandArea.BackButton;
        public RadButtonElement NextButton => CommandArea.NextButton;
        public RadButtonElement FinishButton => CommandArea.FinishButton;
        public RadButtonElement CancelButton => CommandArea.CancelButton;
        public RadButtonElement HelpButton => CommandArea.HelpButton;
        /// <summary>
        /// These five are only held: nothing here adds the welcome or completion page to Pages,
        /// draws an image or the header icon, or reads the Hide flags, unlike Telerik, which lays
        /// out its welcome and completion pages with their own image.
        /// </summary>
        public WizardWelcomePage WelcomePage { get; set; }
        public WizardCompletionPage CompletionPage { get; set; }
        public bool HideWelcomeImage { get; set; }
        public bool HideCompletionImage { get; set; }
        public Image PageHeaderIcon { get; set; }

        public event EventHandler<SelectedPageChangingEventArgs> SelectedPageChanging;

        public WizardPage SelectedPage
        {
            get => selectedPage;
            set => SelectPage(value);
        }

        /// <summary>Moves to the page unless a SelectedPageChanging handler cancels; False when cancelled.</summary>
        private bool SelectPage(WizardPage page)
        {
            if (page == selectedPage) return true;
            var e = new SelectedPageChangingEventArgs(selectedPage, page);
            SelectedPageChanging?.Invoke(this, e);
            if (e.Cancel) return false;
            selectedPage = page;
            foreach (var p in Pages)
                if (p.ContentArea != null) p.ContentArea.Visible = p == page;
            UpdateCommandArea();
            Invalidate();
            return true;
        }

        public override void EndInit()
        {
            base.EndInit();
            foreach (var page in Pages)
                if (page.ContentArea != null) page.ContentArea.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            if (selectedPage == null && Pages.Count > 0) SelectPage(Pages[0]);
        }

        private void OnCommandClick(RadButtonElement element)
        {
            // Only the element's Click is raised, because this stub has no wizard-level Next,
            // Previous, Finish, Cancel or Help events as Telerik's RadWizard does, so Finish and
            // Cancel do nothing further here.
            element.OnClick(EventArgs.Empty);
            int index = selectedPage == null ? -1 : Pages.IndexOf(selectedPage);
            if (element == CommandArea.NextButton && index + 1 < Pages.Count) SelectPage(Pages[index + 1]);
            else if (element == CommandArea.BackButton && index > 0) SelectPage(Pages[index - 1]);
        }

        internal void UpdateCommandArea()
        {
            int index = selectedPage == null ? -1 : Pages.IndexOf(selectedPage);
            bool last = index == Pages.Count - 1;
            var shown = new[] { index > 0, !last, last, true, true };
            int right = ClientSize.Width - 8;
            for (int i = buttons.Length - 1; i >= 0; i--)
            {
                var element = CommandArea.Buttons[i];
                buttons[i].Text = element.Text;
                buttons[i].Visible = shown[i] && element.Visibility == ElementVisibility.Visible;
                if (!buttons[i].Visible) continue;
                right -= buttons[i].Width;
                buttons[i].Location = new Point(right, ClientSize.Height - CommandAreaHeight + (CommandAreaHeight - buttons[i].Height) / 2);
                right -= 6;
            }
        }

        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            UpdateCommandArea();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (selectedPage == null) return;
            int top = selectedPage.ContentArea?.Top ?? 60;
            int y = 4;
            if (!string.IsNullOrEmpty(selectedPage.Title))
                using (var bold = new Font(Font, FontStyle.Bold))
                {
                    TextRenderer.DrawText(e.Graphics, selectedPage.Title, bold, new Point(8, y), ForeColor);
                    y += bold.Height + 2;
                }
            TextRenderer.DrawText(e.Graphics, selectedPage.Header, Font, new Rectangle(8, y, Width - 16, Math.Max(0, top - y)), ForeColor, TextFormatFlags.WordBreak);
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, Height - CommandAreaHeight, Width, Height - CommandAreaHeight);
        }
    }

    public class WizardPageCollection : Collection<WizardPage>
    {
        private readonly RadWizard owner;

        internal WizardPageCollection(RadWizard owner) { this.owner = owner; }

        protected override void InsertItem(int index, WizardPage item) { base.InsertItem(index, item); owner.UpdateCommandArea(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); owner.UpdateCommandArea(); }
    }

    public class WizardPage : RadItem
    {
        public Panel ContentArea { get; set; }
        public string Title { get; set; } = string.Empty;
        public string Header { get; set; } = string.Empty;
        /// <summary>
        /// Held only, so the title and header are drawn the same whatever its value, unlike
        /// Telerik, where it lets the page's own header settings apply.
        /// </summary>
        public bool CustomizePageHeader { get; set; }
    }

    public class WizardWelcomePage : WizardPage { }

    public class WizardCompletionPage : WizardPage { }

    /// <summary>The command buttons: Back, Next, Finish, Cancel, Help.</summary>
    public class WizardCommandArea : LightVisualElement
    {
        internal readonly RadButtonElement[] Buttons =
        {
            new RadButtonElement { Text = "< Back" }, new RadButtonElement { Text = "Next >" }, new RadButtonElement { Text = "Finish" },
            new RadButtonElement { Text = "Cancel" }, new RadButtonElement { Text = "Help" }
        };

        public RadButtonElement BackButton => Buttons[0];
        public RadButtonElement NextButton => Buttons[1];
        public RadButtonElement FinishButton => Buttons[2];
        public RadButtonElement CancelButton => Buttons[3];
        public RadButtonElement HelpButton => Buttons[4];
    }

    public class SelectedPageChangingEventArgs : CancelEventArgs
    {
        public SelectedPageChangingEventArgs(WizardPage selectedPage, WizardPage nextPage)
        {
            SelectedPage = selectedPage;
            NextPage = nextPage;
        }

        public WizardPage SelectedPage { get; }
        public WizardPage NextPage { get; }
    }
}

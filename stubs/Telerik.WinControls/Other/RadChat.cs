// Stands in for Telerik UI for WinForms: RadChat shows its messages in a real ListBox, one entry per
// item of ChatElement.MessagesViewElement.Items (messages and time separators), top to bottom. Each
// entry is drawn from an item element (author and time above the message text; a separator shows
// its date) after ItemFormatting has been raised for it. AddMessage appends a message, first
// adding a time separator where TimeSeparatorAdding leaves ShouldAddSeparator True (by default: the
// first message, or more than TimeSeparatorInterval after the message before). Items inserted
// straight into the collection get no separator. There is no message input: the input element
// (ChildAt(0).ChildAt(0).ChildAt(4)) is an element only. Scroller.Scrollbar.Value is the first
// entry shown once ResumeUpdate redraws the list.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadChat : RadControl
    {
        private readonly ListBox list = new ListBox { Dock = DockStyle.Fill, DrawMode = DrawMode.OwnerDrawVariable, IntegralHeight = false, BorderStyle = BorderStyle.None, BackColor = SystemColors.Window };
        private int suspended;

        public RadChat()
        {
            // Entry heights stop at 255 pixels, the most a WinForms ListBox item can have, so a
            // longer message is cut off at the bottom. Telerik's chat lets the message grow to its
            // full height instead.
            list.MeasureItem += (s, e) => e.ItemHeight = Math.Min(255, Measure((BaseChatDataItem)list.Items[e.Index], e.Graphics));
            list.DrawItem += (s, e) => DrawItem(e);
            Controls.Add(list);
            ChatElement.MessagesViewElement.Items.Changed += (s, e) =>
            {
                if (suspended > 0) return;
                if (list.IsHandleCreated && list.InvokeRequired) list.BeginInvoke((MethodInvoker)ShowItems);
                else ShowItems();
            };
        }

        public RadChatElement ChatElement => (RadChatElement)RootElement.GetChildAt(0);
        public TimeSpan TimeSeparatorInterval { get; set; } = TimeSpan.FromHours(1);
        /// <summary>
        /// ShowMessagesOnOneSide is only stored: each entry is drawn the same way whatever its
        /// author. Telerik's chat with it unset places the current author's messages on the other
        /// side.
        /// </summary>
        public bool ShowMessagesOnOneSide { get; set; }

        public event EventHandler<ChatItemElementEventArgs> ItemFormatting;
        public event EventHandler<TimeSeparatorEventArgs> TimeSeparatorAdding;

        /// <summary>The caller's controls (buttons, labels) show above the message list.</summary>
        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control != list) list.SendToBack();
        }

        protected override void CreateChildItems(RadElement parent) => parent.Children.Add(new RadChatElement());

        public void AddMessage(ChatMessage message)
        {
            var items = ChatElement.MessagesViewElement.Items;
            var item = ChatElement.ChatFactory.CreateDataItem(message);
            var previous = items.LastOrDefault(i => !(i is ChatTimeSeparatorDataItem));
            var interval = TimeSeparatorInterval.Duration();
            var e = new TimeSeparatorEventArgs(item, previous)
            {
                ShouldAddSeparator = previous == null || interval > TimeSpan.Zero && (message.TimeStamp - previous.Message.TimeStamp).Duration() > interval
            };
            TimeSeparatorAdding?.Invoke(this, e);
            if (e.ShouldAddSeparator) items.Add(new ChatTimeSeparatorDataItem(message));
            items.Add(item);
        }

        public void SuspendUpdate() => suspended++;

        public void ResumeUpdate()
        {
            if (suspended > 0 && --suspended > 0) return;
            ShowItems();
            var value = ChatElement.MessagesViewElement.Scroller.Scrollbar.Value;
            if (list.Items.Count > 0) list.TopIndex = Math.Max(0, Math.Min(value, list.Items.Count - 1));
        }

        private void ShowItems()
        {
            list.BeginUpdate();
            list.Items.Clear();
            list.Items.AddRange(ChatElement.MessagesViewElement.Items.Cast<object>().ToArray());
            list.EndUpdate();
        }

        /// <summary>The element that shows the item, after ItemFormatting.</summary>
        private BaseChatItemElement Format(BaseChatDataItem item)
        {
            BaseChatItemElement element;
            if (item is ChatTimeSeparatorDataItem separator)
                element = new ChatTimeSeparatorItemElement { Text = separator.Message.TimeStamp.ToString("g"), TextAlignment = ContentAlignment.MiddleCenter };
            else
                element = new ChatMessageItemElement { Text = (item.Message as ChatTextMessage)?.Message ?? string.Empty };
            element.Data = item;
            element.Font = Font;
            // A fresh element is built for each measure and each draw, and afterwards only its
            // Text and Font, plus TextAlignment for separators, are used. Colors or images a
            // handler sets have no effect here, unlike Telerik, where the element itself is drawn.
            ItemFormatting?.Invoke(this, new ChatItemElementEventArgs(element));
            return element;
        }

        private static string Caption(BaseChatDataItem item) => item.Message.Author?.Name + "  " + item.Message.TimeStamp.ToString("g");

        private int TextWidth => Math.Max(50, list.ClientSize.Width - 12);

        private int Measure(BaseChatDataItem item, Graphics g)
        {
            var element = Format(item);
            int height = TextRenderer.MeasureText(g, element.Text, element.Font, new Size(TextWidth, 0), TextFormatFlags.WordBreak).Height;
            return element is ChatTimeSeparatorItemElement ? height + 8 : height + Font.Height + 10;
        }

        private void DrawItem(DrawItemEventArgs e)
        {
            if (e.Index < 0) return;
            e.DrawBackground();
            var item = (BaseChatDataItem)list.Items[e.Index];
            var element = Format(item);
            var r = Rectangle.Inflate(e.Bounds, -6, -3);
            if (element is ChatTimeSeparatorItemElement)
            {
                TextRenderer.DrawText(e.Graphics, element.Text, element.Font, r, SystemColors.GrayText, Flags(element.TextAlignment) | TextFormatFlags.WordBreak);
                return;
            }
            TextRenderer.DrawText(e.Graphics, Caption(item), Font, r.Location, SystemColors.GrayText);
            r = Rectangle.FromLTRB(r.Left, r.Top + Font.Height + 2, r.Right, r.Bottom);
            e.Graphics.FillRectangle(Brushes.AliceBlue, r);
            TextRenderer.DrawText(e.Graphics, element.Text, element.Font, r, ForeColor, TextFormatFlags.WordBreak | TextFormatFlags.NoPrefix);
        }

        private static TextFormatFlags Flags(ContentAlignment a)
        {
            var f = TextFormatFlags.VerticalCenter;
            if ((a & (ContentAlignment.TopCenter | ContentAlignment.MiddleCenter | ContentAlignment.BottomCenter)) != 0) f |= TextFormatFlags.HorizontalCenter;
            if ((a & (ContentAlignment.TopRight | ContentAlignment.MiddleRight | ContentAlignment.BottomRight)) != 0) f |= TextFormatFlags.Right;
            return f;
        }
    }

    /// <summary>Child 0 holds the chat's parts; its child 4 is the input box.</summary>
    public class RadChatElement : LightVisualElement
    {
        protected override void CreateChildElements()
        {
            var parts = new StackLayoutElement();
            parts.Children.AddRange(new ChatMessagesViewElement(), new LightVisualElement(), new LightVisualElement(), new LightVisualElement(), new ChatInputTextBoxElement());
            Children.Add(parts);
        }

        public ChatMessagesViewElement MessagesViewElement => (ChatMessagesViewElement)Children[0].Children[0];
        public ChatFactory ChatFactory { get; } = new ChatFactory();
        public bool ClipText { get; set; }
    }

    public class ChatMessagesViewElement : LightVisualElement
    {
        public ChatItemCollection Items { get; } = new ChatItemCollection();
        public ChatScroller Scroller { get; } = new ChatScroller();
    }

    public class ChatScroller
    {
        public RadScrollBarElement Scrollbar { get; } = new RadScrollBarElement();
    }

    public class ChatInputTextBoxElement : LightVisualElement { }

    public class ChatItemCollection : Collection<BaseChatDataItem>
    {
        internal event EventHandler Changed;

        protected override void InsertItem(int index, BaseChatDataItem item) { base.InsertItem(index, item); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void SetItem(int index, BaseChatDataItem item) { base.SetItem(index, item); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(this, EventArgs.Empty); }
    }

    public class ChatFactory
    {
        /// <summary>
        /// Every message becomes a ChatMessageDataItem here, whatever its kind. Telerik's factory
        /// picks the data item type from the message type, such as a text, media or card message.
        /// </summary>
        public BaseChatDataItem CreateDataItem(ChatMessage message) => new ChatMessageDataItem(message);
    }

    public class Author
    {
        public Author(Image avatar, string name) { Avatar = avatar; Name = name; }

        /// <summary>
        /// The avatar is stored but never drawn, unlike Telerik's chat, which shows it beside the
        /// author's messages.
        /// </summary>
        public Image Avatar { get; }
        public string Name { get; }
    }

    public class ChatMessage
    {
        public ChatMessage(Author author, DateTime timeStamp) { Author = author; TimeStamp = timeStamp; }

        public Author Author { get; }
        public DateTime TimeStamp { get; }
    }

    public class ChatTextMessage : ChatMessage
    {
        public ChatTextMessage(string message, Author author, DateTime timeStamp) : base(author, timeStamp) { Message = message; }

        public string Message { get; }
    }

    public abstract class BaseChatDataItem
    {
        protected BaseChatDataItem(ChatMessage message) { Message = message; }

        public ChatMessage Message { get; }
    }

    public class ChatMessageDataItem : BaseChatDataItem
    {
        public ChatMessageDataItem(ChatMessage message) : base(message) { }
    }

    /// <summary>The separator before a message; its message is the one after it.</summary>
    public class ChatTimeSeparatorDataItem : BaseChatDataItem
    {
        public ChatTimeSeparatorDataItem(ChatMessage message) : base(message) { }

        public ChatMessage TiemSeparatorMessage => Message;
    }

    public class BaseChatItemElement : LightVisualElement
    {
        public BaseChatDataItem Data { get; internal set; }
    }

    public class ChatMessageItemElement : BaseChatItemElement { }

    public class ChatTimeSeparatorItemElement : BaseChatItemElement { }

    public class ChatItemElementEventArgs : EventArgs
    {
        public ChatItemElementEventArgs(BaseChatItemElement element) { ItemElement = element; }

        public BaseChatItemElement ItemElement { get; }
    }

    public class TimeSeparatorEventArgs : EventArgs
    {
        public TimeSeparatorEventArgs(BaseChatDataItem item, BaseChatDataItem previousItem) { Item = item; PreviousItem = previousItem; }

        public BaseChatDataItem Item { get; }
        public BaseChatDataItem PreviousItem { get; }
        public bool ShouldAddSeparator { get; set; }
    }
}

// Stands in for Telerik UI for WinForms: shows Telerik items (elements) as real WinForms tool strip
// items. Command bar strips, menus, context menus and status strips fill their real ToolStrip from
// their Items through here; a click on the real item raises the element's Click, and a change to the
// element (text, image, enabled, visibility, check state ...) shows on the real item.
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;

namespace Telerik.WinControls.UI
{
    /// <summary>An item that is shown by a real control of its own (which keeps its own state).</summary>
    internal interface IControlItem
    {
        Control Control { get; }
    }

    internal static class ToolStripBridge
    {
        private static readonly ConditionalWeakTable<RadItem, ToolStripItem> shown = new ConditionalWeakTable<RadItem, ToolStripItem>();
        private static readonly ConditionalWeakTable<RadItem, object> hooked = new ConditionalWeakTable<RadItem, object>();
        private static readonly ConditionalWeakTable<ToolStripItem, object> menuItems = new ConditionalWeakTable<ToolStripItem, object>();
        [ThreadStatic] private static bool updating;

        /// <summary>Replaces the real items of a strip or drop-down with ones that show the elements.</summary>
        internal static void Fill(ToolStripItemCollection target, IEnumerable<RadItem> items, bool inMenu)
        {
            target.Clear();
            foreach (var item in items)
                target.Add(Create(item, inMenu));
        }

        /// <summary>The real item that shows the element now (Nothing while it is shown nowhere).</summary>
        internal static ToolStripItem Find(RadItem item) => shown.TryGetValue(item, out var t) ? t : null;

        /// <summary>
        /// The real item for the element: the one that shows it already where it suits the place
        /// (a menu or a strip), else a new one.
        /// </summary>
        internal static ToolStripItem Create(RadItem item, bool inMenu)
        {
            if (shown.TryGetValue(item, out var existing) && menuItems.TryGetValue(existing, out _) == inMenu)
            {
                Update(existing);
                return existing;
            }
            var element = item is CommandBarHostItem host && host.HostedItem is RadItem hosted ? hosted : item;
            ToolStripItem t;
            switch (element)
            {
                case RadMenuSeparatorItem _:
                case CommandBarSeparator _:
                    t = new ToolStripSeparator();
                    break;
                case RadMenuItem menuItem:
                    var mi = new ToolStripMenuItem();
                    Fill(mi.DropDownItems, menuItem.Items, true);
                    t = mi;
                    break;
                case CommandBarDropDownButton dropDown:
                    t = inMenu ? (ToolStripDropDownItem)new ToolStripMenuItem() : new ToolStripDropDownButton();
                    ((ToolStripDropDownItem)t).DropDown = dropDown.DropDownMenu.Menu;
                    break;
                case IControlItem controlItem:
                    t = new ToolStripControlHost(controlItem.Control);
                    break;
                case RadToggleButtonElement toggle:
                    var box = new CheckBox { AutoCheck = false, AutoSize = true, Text = toggle.Text };
                    box.Click += (s, e) => toggle.PerformClick();
                    t = new ToolStripControlHost(box);
                    break;
                case RadTextBoxElement textBox:
                    var tb = new ToolStripTextBox();
                    textBox.TextBoxItem.HostedTextBox = tb.TextBox;
                    tb.TextChanged += (s, e) => TakeText(textBox, tb);
                    if (textBox is RadMaskedEditBoxElement masked)
                    {
                        tb.KeyPress += (s, e) => masked.RaiseKeyPress(e);
                        tb.KeyDown += (s, e) => masked.RaiseKeyDown(e);
                    }
                    t = tb;
                    break;
                case CommandBarTextBox commandText:
                    var ctb = new ToolStripTextBox();
                    ctb.TextChanged += (s, e) => TakeText(commandText, ctb);
                    t = ctb;
                    break;
                case RadDropDownListElement list:
                    var width = Math.Max(list.MinSize.Width, list.Bounds.Width);
                    var shownList = new RadDropDownList(list);
                    if (width > 0) shownList.Width = width;
                    t = new ToolStripControlHost(shownList);
                    break;
                case CommandBarLabel _:
                case RadLabelElement _:
                    t = new ToolStripStatusLabel();
                    break;
                default:
                    t = inMenu ? new ToolStripMenuItem() : (ToolStripItem)new ToolStripButton();
                    break;
            }
            t.Name = item.Name;
            t.Tag = item;
            if (inMenu) menuItems.Add(t, null);
            // A host that is let go must not be finalized: it would dispose its control off the UI thread.
            if (t is ToolStripControlHost) GC.SuppressFinalize(t);
            if (!(t is ToolStripControlHost h && h.Control is CheckBox)) t.Click += (s, e) => item.PerformClick();
            t.MouseDown += (s, e) => item.OnMouseDown(e);
            foreach (var shownItem in new[] { item, element })
            {
                shown.Remove(shownItem);
                shown.Add(shownItem, t);
                Hook(shownItem);
            }
            Update(t);
            return t;
        }

        /// <summary>Text typed in a real text box goes to the element; a cancelled TextChanging puts it back.</summary>
        private static void TakeText(RadItem item, ToolStripTextBox box)
        {
            if (updating) return;
            item.Text = box.Text;
            if (item.Text != box.Text) Update(box);
        }

        private static void Hook(RadItem item)
        {
            if (hooked.TryGetValue(item, out _)) return;
            hooked.Add(item, null);
            item.PropertyChanged += (s, e) =>
            {
                if (shown.TryGetValue(item, out var t)) Update(t);
            };
        }

        /// <summary>Shows the element's current state (and its host item's) on the real item.</summary>
        private static void Update(ToolStripItem t)
        {
            if (updating) return;
            updating = true;
            try
            {
                var host = t.Tag as CommandBarHostItem;
                var item = host?.HostedItem as RadItem ?? (RadItem)t.Tag;
                var baseItem = (host as RadCommandBarBaseItem) ?? item as RadCommandBarBaseItem;
                t.Available = item.Visibility == ElementVisibility.Visible
                    && (host == null || host.Visibility == ElementVisibility.Visible)
                    && (baseItem == null || baseItem.VisibleInStrip);
                t.Enabled = item.Enabled && (host == null || host.Enabled);
                t.ToolTipText = item.ToolTipText;
                if (item.HasLocalValue(VisualElement.FontProperty)) t.Font = item.Font;
                if (item.HasLocalValue(VisualElement.ForeColorProperty)) t.ForeColor = item.ForeColor;
                if (item.HasLocalValue(VisualElement.BackColorProperty)) t.BackColor = item.BackColor;
                if (t is ToolStripControlHost controlHost)
                {
                    if (item is IControlItem) return;
                    if (controlHost.Control.Text != item.Text)
                    {
                        controlHost.Control.Text = item.Text;
                        controlHost.Owner?.PerformLayout();
                    }
                    if (controlHost.Control is CheckBox)
                        controlHost.Width = TextRenderer.MeasureText(item.Text, controlHost.Font).Width + 24;
                    if (controlHost.Control is CheckBox box && item is RadToggleButtonElement toggle)
                        box.CheckState = toggle.ToggleState == ToggleState.On ? CheckState.Checked : toggle.ToggleState == ToggleState.Off ? CheckState.Unchecked : CheckState.Indeterminate;
                    return;
                }
                if (!(t is ToolStripSeparator) && t.Text != item.Text) t.Text = item.Text;
                if (item is LightVisualElement visual)
                {
                    t.Image = visual.Image;
                    t.TextImageRelation = visual.TextImageRelation;
                    t.ImageAlign = visual.ImageAlignment;
                    t.TextAlign = visual.TextAlignment;
                    t.DisplayStyle = !visual.DrawText ? ToolStripItemDisplayStyle.Image
                        : item is RadCommandBarBaseItem commandItem && !commandItem.DrawImage ? ToolStripItemDisplayStyle.Text
                        : ToolStripItemDisplayStyle.ImageAndText;
                }
                switch (item)
                {
                    case CommandBarToggleButton toggleButton:
                        ((ToolStripButton)t).Checked = toggleButton.ToggleState == ToggleState.On;
                        break;
                    case RadMenuItem menuItem when t is ToolStripMenuItem mi:
                        mi.CheckState = menuItem.ToggleState == ToggleState.On ? CheckState.Checked : menuItem.ToggleState == ToggleState.Off ? CheckState.Unchecked : CheckState.Indeterminate;
                        break;
                }
            }
            finally { updating = false; }
        }
    }
}

/*
 * Fills a tool-strip drop-down with one item per value of an enum type, each showing translated
 * text. The list is rebuilt when EnumType changes and again every time the drop-down opens, so the
 * texts follow the current language. Each item keeps its boxed enum value in Tag. Clicking an item
 * raises ItemClicked with the enum type, that value and the shown text, carried in the read-only
 * EnumDropDownClickEventArgs.
 */
using System;
using System.Windows.Forms;
using KeyboardDesigner.BL.Language;

namespace KeyboardDesigner.UI.Controls
{
    class ToolStripEnumDropDownButton : ToolStripDropDownButton
    {
        private Type _enumType;
        public event EventHandler<EnumDropDownClickEventArgs> ItemClicked;
        public Type EnumType
        {
            get { return _enumType; }
            set
            {
                // Rebuilds only when a different type is assigned.
                if (_enumType != value)
                {
                    _enumType = value;
                    PopulateItems();
                }
            }
        }

        protected override void OnDropDownOpened(EventArgs e)
        {
            // Rebuilds on every opening so item texts match the current language.
            PopulateItems();
        }
        private void PopulateItems()
        {
            if (_enumType != null)
            {
                try
                {
                    // Clearing first keeps repeated rebuilds from piling up items.
                    this.DropDownItems.Clear();
                    // If any of these exceptions is raised, for example ArgumentException when the
                    // type is not an enum, it is swallowed and the list stays empty or partly
                    // filled.
                    foreach (object o in Enum.GetValues(_enumType))
                    {
                        var item = this.DropDownItems.Add(LanguageManager.GetScreenText(o.ToString()));
                        // The boxed enum value is stored here and later reported in the click
                        // event.
                        item.Tag = o;
                        item.Click += item_Click;
                    }
                }
                catch (ArgumentException) { }
                catch (FormatException) { }
                catch (NullReferenceException) { }
            }
        }
        private void item_Click(object sender, EventArgs e)
        {
            if (this.ItemClicked != null)
            {
                // The sender is the clicked drop-down item, whose Tag and Text go into the event.
                ToolStripItem item = (ToolStripItem)sender;
                ItemClicked(this, new EnumDropDownClickEventArgs(_enumType, item.Tag, item.Text));
            }
        }
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                // Dropping the handler list releases references to subscribers.
                ItemClicked = null;
            }
            base.Dispose(disposing);
        }
    }

    /// <summary>
    /// Read-only data for a click: enum type, boxed value and display text.
    /// </summary>
    class EnumDropDownClickEventArgs : EventArgs
    {
        private Type _enumType;
        private object _value;
        private string _displayName;
        public EnumDropDownClickEventArgs(Type enumType, object value, string displayName)
        {
            _enumType = enumType;
            _value = value;
            _displayName = displayName;
        }
        public String DisplayName
        {
            get
            {
                return _displayName;
            }
        }
        public Type Type
        {
            get
            {
                return _enumType;
            }
        }
        public Object Value
        {
            get
            {
                return _value;
            }
        }
    }
}

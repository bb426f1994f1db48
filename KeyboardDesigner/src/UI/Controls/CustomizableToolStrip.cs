using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace KeyboardDesigner.UI.Controls
{
    /// <summary>
    /// Tool strip that supports user customizations.
    /// </summary>
    /// <remarks>The tool strip supports:
    /// 1. Handling the immediate mouse down event on any item for use
    /// with drag and drop customization.  Normal tool strip item selection is 
    /// handled on the Click or MouseUp events depending on how the item is derived.
    /// 2. Exposing item names.  The distinction between the item name and
    /// the text is subtle.  The name can be whatever is useful for the customization
    /// subsystem.  The text is the display item.
    /// </remarks>
    internal class CustomizableToolStrip : ToolStrip
    {
        #region Delegates
        /// <summary>
        /// One delegate instance is kept so the removal in OnItemRemoved matches the handler that
        /// was added.
        /// </summary>
        private readonly MouseEventHandler downHandler;
        #endregion

        #region Events
        /// <summary>
        /// Raised on mouse down, before the item's own Click or MouseUp handling.
        /// </summary>
        public event EventHandler BeforeItemClick;
        #endregion

        /// <summary>
        /// An empty list adds nothing. Every name is paired with the same type, and duplicates are
        /// kept.
        /// </summary>
        public void AddItemName(string type, params string[] names)
        {
            if (names.Length < 1)
            {
                return;
            }
            foreach (var n in names)
            {
                AddItemName(type, n);
            }
        }

        public void AddItemName(string type, string name)
        {
            m_itemNames.Add(new KeyValuePair<string, string>(type, name));
        }
        
        /// <summary>
        /// Returns the live list, so changes by callers alter this strip's names.
        /// </summary>
        public IList<KeyValuePair<string, string>> ItemNames
        {
            get{ return m_itemNames;}
        }
        private List<KeyValuePair<string, string>> m_itemNames =
            new List<KeyValuePair<string, string>>();

        /// <summary>
        /// Only stored here. Setting it does not change Visible.
        /// </summary>
        private bool m_VisibleSetting = true;

        [DefaultValue(true)]
        public bool VisibleSetting
        {
            get { return m_VisibleSetting; }
            set { m_VisibleSetting = value; }
        }

        public CustomizableToolStrip()
        {
            downHandler = Item_MouseDown;
        }

        #region Overrides
        /// <remarks>Any added item must use the generic <see cref="MouseEventHandler"/></remarks>
        protected override void OnItemAdded(ToolStripItemEventArgs e)
        {
#pragma warning disable 618
            e.Item.MouseDown += downHandler;
#pragma warning restore 618
            base.OnItemAdded(e);
        }

        protected override void OnItemRemoved(ToolStripItemEventArgs e)
        {
#pragma warning disable 618
            e.Item.MouseDown -= downHandler;
#pragma warning restore 618
            base.OnItemRemoved(e);
        }

        #endregion

        #region Event Handlers
        private void Item_MouseDown(object sender, MouseEventArgs e)
        {
#pragma warning disable 618
            // The sender is the strip and the args are empty, so handlers cannot tell which item
            // was pressed.
            if (BeforeItemClick != null) BeforeItemClick(this, EventArgs.Empty);
#pragma warning restore 618
        }
        #endregion
    }
}

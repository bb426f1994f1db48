/*
 * Hosts the framework's ColorEditor palette inside a panel, with a button below it that opens a
 * full ColorDialog. At construction the editor runs once against edService, and the palette
 * control it reports through UIChanged is docked in panelHolder. Later picks arrive through
 * ValueChanged, which stores the color, raises ColorChanged and then closes the host's drop-down.
 * The host is known only after GetUIControl has been called. Text is translated again on creation,
 * on focus and whenever the language changes.
 */
#region

using System;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Drawing;
using System.Drawing.Design;
using System.Reflection;
using System.Windows.Forms;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Ribbon;

#endregion

namespace KeyboardDesigner.UI.Controls
{
    [ToolboxBitmap(typeof (Application), "Gradient")]
    [Designer(typeof (ComponentTrayNotifierDesigner))]
    internal partial class ColorSelector : UserControl, IControlDropDownButton
    {
        #region private member

        /// <summary>
        /// Receives the palette control and its pick events; its handlers are attached in the
        /// constructor, after InitializeComponent has created panelHolder.
        /// </summary>
        private readonly FormEditorService edService = new FormEditorService();
        private readonly ColorEditor editor = new ColorEditor();
        /// <summary>
        /// Palette control last reported by edService, or null when none is shown; its Value
        /// property is read by reflection to get the pick.
        /// </summary>
        private Control uiControl;
        private Color _color;
        /// <summary>
        /// Set by GetUIControl; while it is null a pick updates Color and raises ColorChanged but
        /// closes no drop-down.
        /// </summary>
        private IControlDropDownHost _host;

        #endregion

        #region events

        public event EventHandler<ColorEventArgs> ColorChanged;

        #endregion

        #region properties

        public Color Color
        {
            get { return _color; }
            set { _color = value; }
        }

        #endregion

        #region construction & finalization

        /// <summary>
        /// Starts with Transparent and adds the control to the given container.
        /// </summary>
        public ColorSelector(IContainer container) : this(Color.Transparent)
        {
            container.Add(this);
        }

        public ColorSelector(Color color)
        {
            InitializeComponent();
            Color = color;
            edService.UIChanged += edService_UIChanged;
            edService.ValueChanged += edService_ValueChanged;
            // The palette is built with Transparent as its start value, not with the color passed
            // in; only Color keeps that color.
            ShowUI(Color.Transparent);
            LanguageManager.TranslateUserControl(this);
            LanguageManager.LanguageChanged += LanguageManager_LanguageChanged;
        }

        #endregion

        #region public interface

        /// <summary>
        /// Runs ColorEditor.EditValue with edService as the service provider; if a palette control
        /// was reported meanwhile, its private edSvc field is pointed at edService.
        /// </summary>
        public void ShowUI(Color color)
        {
            editor.EditValue(edService, color);
            if (uiControl != null && edService != null)
            {
                Type type = uiControl.GetType();
                FieldInfo fieldEdSrv = type.GetField("edSvc", BindingFlags.NonPublic | BindingFlags.Instance);
                // Mono's palette has no such field: its editor reports the pick through the service.
                if (fieldEdSrv != null)
                    fieldEdSrv.SetValue(uiControl, edService);
            }
        }

        public void CloseUI()
        {
            if (edService != null)
            {
                edService.CloseDropDown(true);
            }
        }

        #endregion

        #region private methods

        #region LanguageManager

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            LanguageManager.TranslateUserControl(this);
        }

        private void LanguageManager_LanguageChanged(object sender, LanguageChangedEventArgs e)
        {
            if (e.Language != null)
            {
                LanguageManager.TranslateUserControl(this);
            }
        }

        #endregion

        /// <summary>
        /// Reads the pick from the palette's public Value property, or otherwise from ColorEditor's
        /// private selected_color, then raises ColorChanged before closing the drop-down, so
        /// handlers see the new Color first.
        /// </summary>
        private void edService_ValueChanged(object sender, EventArgs e)
        {
            if (uiControl == null)
            {
                return;
            }
            try
            {
                Type type = uiControl.GetType();
                FieldInfo fieldEdSrv = type.GetField("edSvc", BindingFlags.NonPublic | BindingFlags.Instance);
                PropertyInfo prop = type.GetProperty("Value");
                if (fieldEdSrv != null)
                    fieldEdSrv.SetValue(uiControl, edService);
                // Mono's palette has no Value: the pick is held by the editor itself.
                Color = prop != null ? (Color) prop.GetValue(uiControl, null)
                    : (Color) typeof(ColorEditor).GetField("selected_color", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(editor);
                if (ColorChanged != null)
                {
                    ColorChanged(this, new ColorEventArgs(Color));
                }
                if (_host != null)
                {
                    _host.CloseDropDown();
                }
            }
            catch (NullReferenceException)
            {
                //is thrown when clicking on transparent for a color assigned ealier
            }
        }

        /// <summary>
        /// A non-null control is docked with the menu background; a null one removes the current
        /// control, which works because uiControl is overwritten only at the end.
        /// </summary>
        private void edService_UIChanged(object sender, UIEventArgs e)
        {
            if (e.UiControl != null)
            {
                // Add the new control to the UI.
                panelHolder.Controls.Add(e.UiControl);
                e.UiControl.Dock = DockStyle.Fill;
                PropertyInfo pi = Utils.GetProperty(e.UiControl, "BackColor");
                pi.SetValue(e.UiControl, SystemColors.Menu, null);
            }
            else if (panelHolder.Controls.Contains(uiControl))
            {
                // Remove the control from the UI.
                panelHolder.Controls.Remove(uiControl);
            }
            uiControl = e.UiControl;
        }

        private void buttonMore_Click(object sender, EventArgs e)
        {
            // A cancelled dialog changes nothing and leaves the drop-down open.
            var cd = new ColorDialog();
            DialogResult dr = cd.ShowDialog();
            if (dr == DialogResult.OK)
            {
                if (ColorChanged != null)
                {
                    Color = cd.Color;
                    ColorChanged(this, new ColorEventArgs(Color));
                }
                if (_host != null)
                {
                    _host.CloseDropDown();
                }
            }
        }

        #endregion

        #region IControlDropDownButton Members

        /// <summary>
        /// Keeps the host so a later pick can close its drop-down, and returns this control itself
        /// as the drop-down content.
        /// </summary>
        public Control GetUIControl(IControlDropDownHost host)
        {
            _host = host;
            return this;
        }

        public void ResizeUIControl()
        {
        }

        public void ResizeUIControl(int suggestedWidth)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        #endregion

        #region add /remove event handler management

#pragma warning disable 693

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                ColorChanged = null; //Removes all event handler
                // Closes any open drop-down before the components are released.
                CloseUI();
                components.Dispose();
            }
            base.Dispose(disposing);
        }

#pragma warning restore 693

        #endregion
    }

    /// <summary>
    /// Immutable carrier for the color passed with ColorChanged.
    /// </summary>
    internal class ColorEventArgs : EventArgs
    {
        private readonly Color _color;

        public ColorEventArgs(Color color)
        {
            _color = color;
        }

        public Color Color
        {
            get { return _color; }
        }
    }
}

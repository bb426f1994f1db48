/*
 * Holds tool strip pieces for picking values: a drop-down button that hosts a control supplied
 * through IControlDropDownButton, a number box and a zoom box. The button asks its UIControl
 * object for a control, passing itself as host, wraps it in a ToolStripControlHost, and the hosted
 * control can call CloseDropDown when done. Both combo boxes share one pattern: code sets the text
 * with _setting raised so the handlers ignore it, and Commit parses what the user typed or picked
 * and raises an event. The number box converts between the capability unit and the user's display
 * unit both ways.
 */
using System;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.UI.KeyboardUI;

namespace KeyboardDesigner.UI.Controls
{
    /// <summary>A drop-down that shows a hosted control and closes when the control is done.</summary>
    internal interface IControlDropDownHost
    {
        void CloseDropDown();
    }

    /// <summary>A control shown in a drop-down (colour, alignment, operation pickers).</summary>
    internal interface IControlDropDownButton
    {
        Control GetUIControl(IControlDropDownHost host);
        void ResizeUIControl();
        void ResizeUIControl(int suggestedWidth);
    }

    /// <summary>A tool strip drop-down button whose drop-down holds the UIControl.</summary>
    internal class ToolStripControlDropDownButton : ToolStripDropDownButton, IControlDropDownHost
    {
        private IControlDropDownButton _uiControl;
        private readonly ToolStripDropDown _dropDown = new ToolStripDropDown();

        public ToolStripControlDropDownButton()
        {
            // The button's own drop-down is replaced so this class decides what it holds.
            DropDown = _dropDown;
        }

        public IControlDropDownButton UIControl
        {
            get { return _uiControl; }
            set
            {
                _uiControl = value;
                // Any earlier hosted control is removed first, so a null value leaves the
                // drop-down empty.
                _dropDown.Items.Clear();
                if (value != null)
                {
                    // Passing this as host lets the picker close the drop-down itself once a
                    // choice is made.
                    Control child = value.GetUIControl(this);
                    if (child != null)
                        _dropDown.Items.Add(new ToolStripControlHost(child) { AutoSize = true, Margin = Padding.Empty, Padding = Padding.Empty });
                }
            }
        }

        public void CloseDropDown()
        {
            _dropDown.Close();
        }
    }

    internal class ValueChangedEventArgs : EventArgs
    {
        public ValueChangedEventArgs(int value) { Value = value; }
        public int Value { get; private set; }
    }

    internal class ZoomChangedEventArgs : EventArgs
    {
        public ZoomChangedEventArgs(ZoomAction action, float zoomValue) { Action = action; ZoomValue = zoomValue; }
        public ZoomAction Action { get; private set; }
        public float ZoomValue { get; private set; }
    }

    /// <summary>
    /// A number box of the tool bars (font size, border width, padding, corner radius). Value is
    /// in the capability's unit; with ConvertUnit the box shows it in the user's display unit
    /// (KDGlobal.UserDisplayUnit), for the design open in MainForm.
    /// </summary>
    internal class ToolStripNumericCombo : ToolStripComboBox
    {
        private int? _value;
        /// <summary>
        /// Set only while code writes the text, so a Commit fired by that write returns at once.
        /// </summary>
        private bool _setting;

        public event EventHandler<ValueChangedEventArgs> ValueChanged;

        public ToolStripNumericCombo()
        {
            ComboBox.DropDownStyle = ComboBoxStyle.DropDown;
            // Selecting an item, pressing Enter and leaving the box all commit, so one edit can
            // run Commit more than once; the equality check in Commit keeps the event to once per
            // new value.
            ComboBox.SelectedIndexChanged += (s, e) => Commit();
            ComboBox.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) Commit(); };
            ComboBox.Leave += (s, e) => Commit();
        }

        /// <summary>A transparent colour (the strip showing through) keeps the box's own colour.</summary>
        public new Color BackColor
        {
            get { return base.BackColor; }
            // Any alpha below 255 is ignored and the previous colour stays.
            set { if (value.A == 255) base.BackColor = value; }
        }

        public bool ConvertUnit { get; set; }

        public FormKeyboardDesigner MainForm { get; set; }

        /// <summary>The number shown; null shows an empty box (several keys with different values).</summary>
        public int? Value
        {
            get { return _value; }
            set
            {
                _value = value;
                _setting = true;
                ComboBox.Text = value.HasValue ? ToText(value.Value) : string.Empty;
                _setting = false;
            }
        }

        /// <summary>Fills the drop-down with the given choices (capability units).</summary>
        public void LoadComboItems(int[] values)
        {
            // Items hold display text made by ToText, so picking one commits that text, converted
            // back like typed text.
            ComboBox.Items.Clear();
            foreach (int i in values)
                ComboBox.Items.Add(ToText(i));
        }

        private KeyboardOverlayUnit Unit
        {
            get
            {
                BL.KB.KeyboardDocument design = MainForm == null ? null : MainForm.GetCurrentKeyboard();
                // With no form or no open design, the unit falls back to MM100.
                return design == null ? KeyboardOverlayUnit.MM100 : design.OverlayUnit;
            }
        }

        private string ToText(int value)
        {
            return ConvertUnit ? KDGlobal.ConvertToDisplayUnit(value, Unit, KDGlobal.UserDisplayUnit).ToString(KDGlobal.FormatProvider)
                : value.ToString(KDGlobal.FormatProvider);
        }

        private void Commit()
        {
            float shown;
            // Text that does not parse leaves _value as it was and raises nothing.
            if (_setting || !float.TryParse(ComboBox.Text, NumberStyles.Float, KDGlobal.FormatProvider, out shown))
                return;
            // The result is rounded to a whole capability unit with Math.Round's default to-even
            // midpoints: 12.6 gives 13 and 12.5 gives 12 when ConvertUnit is off.
            int parsed = (int)Math.Round(ConvertUnit ? KDGlobal.ConvertFromDisplayUnit(shown, KDGlobal.UserDisplayUnit, Unit) : shown);
            // When _value is null (mixed values), any parsed number raises ValueChanged.
            if (_value.HasValue && _value.Value == parsed)
                return;
            _value = parsed;
            if (ValueChanged != null)
                ValueChanged(this, new ValueChangedEventArgs(parsed));
        }
    }

    /// <summary>The zoom box: a percentage or one of the fit choices.</summary>
    internal class ToolStripZoomSelector : ToolStripComboBox
    {
        /// <summary>
        /// The order matters: Commit maps index 0, 1 and 2 to FITWIDTH, FITHEIGHT and FITPAGE.
        /// </summary>
        private static readonly string[] Fits = { "FIT WIDTH", "FIT HEIGHT", "FIT PAGE" };
        private bool _setting;

        public event EventHandler<ZoomChangedEventArgs> ZoomChanged;

        public ToolStripZoomSelector()
        {
            ComboBox.DropDownStyle = ComboBoxStyle.DropDown;
            foreach (string z in new[] { "10%", "25%", "50%", "75%", "100%", "150%", "200%", "500%" })
                ComboBox.Items.Add(z);
            ComboBox.Items.AddRange(Fits);
            ComboBox.SelectedIndexChanged += (s, e) => Commit();
            ComboBox.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) Commit(); };
        }

        /// <summary>Shows a zoom percentage without raising ZoomChanged.</summary>
        public void SetValue(float percent)
        {
            _setting = true;
            // Rounds to a whole percent, so 66.7 shows "67%".
            ComboBox.Text = ((int)Math.Round(percent)).ToString(KDGlobal.FormatProvider) + "%";
            _setting = false;
        }

        private void Commit()
        {
            // With no subscriber nothing is parsed at all.
            if (_setting || ZoomChanged == null)
                return;
            // Fit choices match only the exact, case-sensitive item text.
            int fit = Array.IndexOf(Fits, ComboBox.Text);
            if (fit >= 0)
            {
                // Fit actions carry a zoom value of 0.
                ZoomChanged(this, new ZoomChangedEventArgs(fit == 0 ? ZoomAction.FITWIDTH : fit == 1 ? ZoomAction.FITHEIGHT : ZoomAction.FITPAGE, 0));
                return;
            }
            float percent;
            // Spaces and a trailing % are removed, so "150" and "150%" both give 150; zero,
            // negative or unparsable text raises nothing.
            if (float.TryParse(ComboBox.Text.Trim().TrimEnd('%'), System.Globalization.NumberStyles.Float, KDGlobal.FormatProvider, out percent) && percent > 0)
                ZoomChanged(this, new ZoomChangedEventArgs(ZoomAction.EXACT, percent));
        }
    }
}

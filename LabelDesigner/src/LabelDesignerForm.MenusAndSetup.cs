/*
 * Keeps the designer window's menus, toolbar buttons and status bar in step with the open label
 * and the number of selected fields, and prepares the window when it is set up. UpdateMenuToolbar
 * enables commands in tiers by selection count. UpdateStatusBar rebuilds every panel's text from
 * m_ApplicationData and the label's FieldStatus flags. SetupForm applies touch mode, trims toolbar
 * items, restores saved window geometry and grid column widths, captures the form bounds and then
 * starts focusTimer. Both property-grid handlers run after an attribute edit: they write an audit
 * entry, sync the undo buttons with HistoryManager, set LabelChanged, redraw the design area and
 * finish with UpdateStatusBar. In touch mode several paths force TopMost on, and the Windows
 * taskbar may be hidden, with StartupSetting later setting it back from taskbarStatus.
 */
using System;
using System.IO;
using System.Reflection;
using System.Collections.Generic;
using System.Reflection.Emit;
using System.Runtime.Remoting;
using System.Runtime.InteropServices;
using System.Drawing;
using System.Windows.Forms;
using System.Drawing.Printing;
using System.Globalization;
using System.Data;
using WeifenLuo.WinFormsUI.Docking;

namespace LabelDesigner
{
    public partial class LabelDesignerForm : DockContent
    {        
        /// <summary>
        /// Sets the Enabled state of every edit, move, resize, alignment and spacing command from
        /// the number of selected fields. The tiers are: 0 leaves only paste possibly on; 1 adds
        /// cut, copy, delete and move; 2 adds same-size, alignment and increase/decrease/remove
        /// spacing; more than 2 also adds equal spacing. A negative count matches no branch, so
        /// every control keeps its current state.
        /// </summary>
        private void UpdateMenuToolbar(int count)
        {
            // Nothing is selected, so every command that acts on a selection is turned off.
            if (count == 0)
            {
                cutToolStripMenuItem.Enabled = false;
                copyToolStripMenuItem.Enabled = false;            
                sendToBackToolStripMenuItem.Enabled = false;
                bringToFrontToolStripMenuItem.Enabled = false;            
                resizeToolStripMenuItem.Enabled = false;
                alignmentToolStripMenuItem.Enabled = false;
                cutToolStripButton.Enabled = false;
                deleteToolStripMenuItem.Enabled = false;
                // With no selection, paste depends only on whether something has been copied. This
                // is the one branch that also turns paste off.
                if (copied == true)
                {
                    pasteToolStripButton.Enabled = true;
                    pasteToolStripMenuItem.Enabled = true;                
                }
                else
                {
                    pasteToolStripMenuItem.Enabled = false;
                    pasteToolStripButton.Enabled = false;
                }                
                copyToolStripButton.Enabled = false;

                moveToolStripMenuItem.Enabled = false;
                leftToolStripMenuItem1.Enabled = false;
                rightToolStripMenuItem1.Enabled = false;
                upToolStripMenuItem.Enabled = false;
                downToolStripMenuItem.Enabled = false;
                nudgeLeftToolStripButton.Enabled = false;
                nudgeRightToolStripButton.Enabled = false;
                nudgeUpToolStripButton.Enabled = false;
                nudgeDownToolStripButton.Enabled = false;
                widthToolStripMenuItem.Enabled = false;
                heightToolStripMenuItem.Enabled = false;
                bothToolStripMenuItem.Enabled = false;
                resizeToolStripButton.Enabled = false;
                sameWidthToolStripButton.Enabled = false;
                sameHeightToolStripButton.Enabled = false;

                alignLeftToolStripMenuItem.Enabled = false;
                alignRightToolStripMenuItem.Enabled = false;
                alignTopToolStripMenuItem.Enabled = false;
                alignBottomToolStripMenuItem.Enabled = false;
                alignLeftToolStripButton.Enabled = false;
                alignRightToolStripButton.Enabled = false;
                alignTopToolStripButton.Enabled = false;
                alignBottomToolStripButton.Enabled = false;
                horizontalMiddleToolStripButton.Enabled = false;
                verticalMiddleToolStripButton.Enabled = false;

                horizontalSpacingToolStripMenuItem.Enabled = false;
                equalHorizontalSpacingToolStripMenuItem.Enabled = false;
                increaseHorizontalSpacingToolStripMenuItem.Enabled = false;
                decreaseHorizontalSpacingToolStripMenuItem.Enabled = false;
                removeHorizontalSpacingToolStripMenuItem.Enabled = false;
                equalHorizontalSpacingToolStripButton.Enabled = false;
                increaseHorizontalSpacingToolStripButton.Enabled = false;
                decreaseHorizontalSpacingToolStripButton.Enabled = false;
                removeHorizontalSpacingToolStripButton.Enabled = false;
                verticalSpacingToolStripMenuItem.Enabled = false;
                equalVerticalSpacingToolStripMenuItem.Enabled = false;
                increaseVerticalSpacingToolStripMenuItem1.Enabled = false;
                decreaseVerticalSpacingToolStripMenuItem1.Enabled = false;
                removeVerticalSpacingToolStripMenuItem1.Enabled = false;
                equalVerticalSpacingToolStripButton.Enabled = false;
                increaseVerticalSpacingToolStripButton.Enabled = false;
                decreaseVerticalSpacingToolStripButton.Enabled = false;
                removeVerticalSpacingToolStripButton.Enabled = false;
            }
            else if (count == 1)
            {
                cutToolStripMenuItem.Enabled = true;
                copyToolStripMenuItem.Enabled = true;                
                // With one field, the z-order commands follow its foreground_field attribute. The
                // value "true" enables only send-to-back, and any other value enables only
                // bring-to-front. If the attribute is missing, both are disabled.
                // RetrieveSelectedField is expected to return the field here because count is 1.
                if(labelDesignArea.RetrieveSelectedField().Attributes.GetAttributeByFileName("foreground_field") != null)
                {
                    if (labelDesignArea.RetrieveSelectedField().Attributes.GetAttributeByFileName("foreground_field").Value == "true")
                    {
                        sendToBackToolStripMenuItem.Enabled = true;
                        bringToFrontToolStripMenuItem.Enabled = false;
                    }
                    else
                    {
                        sendToBackToolStripMenuItem.Enabled = false;
                        bringToFrontToolStripMenuItem.Enabled = true;
                    }
                }
                else
                {
                    sendToBackToolStripMenuItem.Enabled = false;
                    bringToFrontToolStripMenuItem.Enabled = false; 
                }            
                // The resize and alignment parent menus are enabled, but all of their child
                // commands below are disabled for a single field.
                resizeToolStripMenuItem.Enabled = true;
                alignmentToolStripMenuItem.Enabled = true;
                cutToolStripButton.Enabled = true;
                deleteToolStripMenuItem.Enabled = true;
                // There is no else branch, so paste is only ever switched on here. When nothing
                // has been copied, paste keeps whatever state it already had.
                if (copied == true)
                {
                    pasteToolStripButton.Enabled = true;
                    pasteToolStripMenuItem.Enabled = true;
                }
                copyToolStripButton.Enabled = true;

                moveToolStripMenuItem.Enabled = true;
                leftToolStripMenuItem1.Enabled = true;
                rightToolStripMenuItem1.Enabled = true;
                upToolStripMenuItem.Enabled = true;
                downToolStripMenuItem.Enabled = true;
                nudgeLeftToolStripButton.Enabled = true;
                nudgeRightToolStripButton.Enabled = true;
                nudgeUpToolStripButton.Enabled = true;
                nudgeDownToolStripButton.Enabled = true;
                // The same-width, same-height and resize commands need at least two fields. They
                // stay off here and are enabled in the count 2 and above branches.
                widthToolStripMenuItem.Enabled = false;
                heightToolStripMenuItem.Enabled = false;
                bothToolStripMenuItem.Enabled = false;
                resizeToolStripButton.Enabled = false;
                sameWidthToolStripButton.Enabled = false;
                sameHeightToolStripButton.Enabled = false;

                // The alignment commands are also turned off until two or more fields are
                // selected.
                alignLeftToolStripMenuItem.Enabled = false;
                alignRightToolStripMenuItem.Enabled = false;
                alignTopToolStripMenuItem.Enabled = false;
                alignBottomToolStripMenuItem.Enabled = false;
                alignLeftToolStripButton.Enabled = false;
                alignRightToolStripButton.Enabled = false;
                alignTopToolStripButton.Enabled = false;
                alignBottomToolStripButton.Enabled = false;
                horizontalMiddleToolStripButton.Enabled = false;
                verticalMiddleToolStripButton.Enabled = false;

                // The horizontal spacing parent menu is enabled, although each spacing action
                // under it stays disabled for one field.
                horizontalSpacingToolStripMenuItem.Enabled = true;
                equalHorizontalSpacingToolStripMenuItem.Enabled = false;
                increaseHorizontalSpacingToolStripMenuItem.Enabled = false;
                decreaseHorizontalSpacingToolStripMenuItem.Enabled = false;
                removeHorizontalSpacingToolStripMenuItem.Enabled = false;
                equalHorizontalSpacingToolStripButton.Enabled = false;
                increaseHorizontalSpacingToolStripButton.Enabled = false;
                decreaseHorizontalSpacingToolStripButton.Enabled = false;
                removeHorizontalSpacingToolStripButton.Enabled = false;

                // The same pattern applies to vertical spacing: the parent menu is on and its
                // actions are off.
                verticalSpacingToolStripMenuItem.Enabled = true;
                equalVerticalSpacingToolStripMenuItem.Enabled = false;
                increaseVerticalSpacingToolStripMenuItem1.Enabled = false;
                decreaseVerticalSpacingToolStripMenuItem1.Enabled = false;
                removeVerticalSpacingToolStripMenuItem1.Enabled = false;
                equalVerticalSpacingToolStripButton.Enabled = false;
                increaseVerticalSpacingToolStripButton.Enabled = false;
                decreaseVerticalSpacingToolStripButton.Enabled = false;
                removeVerticalSpacingToolStripButton.Enabled = false;
            }
            else if (count == 2)
            {
                // With two fields, every move, resize and alignment command becomes available.
                cutToolStripMenuItem.Enabled = true;
                moveToolStripMenuItem.Enabled = true;
                leftToolStripMenuItem1.Enabled = true;
                rightToolStripMenuItem1.Enabled = true;
                upToolStripMenuItem.Enabled = true;
                downToolStripMenuItem.Enabled = true;
                nudgeLeftToolStripButton.Enabled = true;
                nudgeRightToolStripButton.Enabled = true;
                nudgeUpToolStripButton.Enabled = true;
                nudgeDownToolStripButton.Enabled = true;
                copyToolStripMenuItem.Enabled = true;
                // With several fields, both z-order commands are enabled whenever the attribute
                // exists, whatever its value. Only the field returned by RetrieveSelectedField is
                // checked, not every field in the selection.
                if (labelDesignArea.RetrieveSelectedField().Attributes.GetAttributeByFileName("foreground_field") != null)
                {
                    sendToBackToolStripMenuItem.Enabled = true;
                    bringToFrontToolStripMenuItem.Enabled = true;
                }
                else
                {
                    sendToBackToolStripMenuItem.Enabled = false;
                    bringToFrontToolStripMenuItem.Enabled = false;
                }
                resizeToolStripMenuItem.Enabled = true;
                widthToolStripMenuItem.Enabled = true;
                heightToolStripMenuItem.Enabled = true;
                bothToolStripMenuItem.Enabled = true;
                alignmentToolStripMenuItem.Enabled = true;
                cutToolStripButton.Enabled = true;
                deleteToolStripMenuItem.Enabled = true;
                // As in the single-field branch, paste can only be switched on here, never off.
                if (copied == true)
                {
                    pasteToolStripMenuItem.Enabled = true;
                    pasteToolStripButton.Enabled = true;
                }
                copyToolStripButton.Enabled = true;
                resizeToolStripButton.Enabled = true;
                sameWidthToolStripButton.Enabled = true;
                sameHeightToolStripButton.Enabled = true;

                alignLeftToolStripMenuItem.Enabled = true;
                alignRightToolStripMenuItem.Enabled = true;
                alignTopToolStripMenuItem.Enabled = true;
                alignBottomToolStripMenuItem.Enabled = true;
                alignLeftToolStripButton.Enabled = true;
                alignRightToolStripButton.Enabled = true;
                alignTopToolStripButton.Enabled = true;
                alignBottomToolStripButton.Enabled = true;
                horizontalMiddleToolStripButton.Enabled = true;
                verticalMiddleToolStripButton.Enabled = true;

                horizontalSpacingToolStripMenuItem.Enabled = true;
                // Equal spacing stays off with exactly two fields. Increase, decrease and remove
                // spacing are enabled.
                equalHorizontalSpacingToolStripMenuItem.Enabled = false;
                increaseHorizontalSpacingToolStripMenuItem.Enabled = true;
                decreaseHorizontalSpacingToolStripMenuItem.Enabled = true;
                removeHorizontalSpacingToolStripMenuItem.Enabled = true;
                equalHorizontalSpacingToolStripButton.Enabled = false;
                increaseHorizontalSpacingToolStripButton.Enabled = true;
                decreaseHorizontalSpacingToolStripButton.Enabled = true;
                removeHorizontalSpacingToolStripButton.Enabled = true;

                verticalSpacingToolStripMenuItem.Enabled = true;
                // The vertical spacing commands follow the same rule as horizontal: equal spacing
                // waits for a third field.
                equalVerticalSpacingToolStripMenuItem.Enabled = false;
                increaseVerticalSpacingToolStripMenuItem1.Enabled = true;
                decreaseVerticalSpacingToolStripMenuItem1.Enabled = true;
                removeVerticalSpacingToolStripMenuItem1.Enabled = true;
                equalVerticalSpacingToolStripButton.Enabled = false;
                increaseVerticalSpacingToolStripButton.Enabled = true;
                decreaseVerticalSpacingToolStripButton.Enabled = true;
                removeVerticalSpacingToolStripButton.Enabled = true;
            }
            else if (count > 2)
            {
                // Three or more fields enable the full command set, including equal spacing in
                // both directions.
                cutToolStripMenuItem.Enabled = true;
                moveToolStripMenuItem.Enabled = true;
                leftToolStripMenuItem1.Enabled = true;
                rightToolStripMenuItem1.Enabled = true;
                upToolStripMenuItem.Enabled = true;
                downToolStripMenuItem.Enabled = true;
                nudgeLeftToolStripButton.Enabled = true;
                nudgeRightToolStripButton.Enabled = true;
                nudgeUpToolStripButton.Enabled = true;
                nudgeDownToolStripButton.Enabled = true;
                copyToolStripMenuItem.Enabled = true;
                // The z-order rule is the same as for two fields: only the presence of the
                // attribute on RetrieveSelectedField's field is tested.
                if (labelDesignArea.RetrieveSelectedField().Attributes.GetAttributeByFileName("foreground_field") != null)
                {
                    sendToBackToolStripMenuItem.Enabled = true;
                    bringToFrontToolStripMenuItem.Enabled = true;
                }
                else
                {
                    sendToBackToolStripMenuItem.Enabled = false;
                    bringToFrontToolStripMenuItem.Enabled = false;
                }
                resizeToolStripMenuItem.Enabled = true;
                widthToolStripMenuItem.Enabled = true;
                heightToolStripMenuItem.Enabled = true;
                bothToolStripMenuItem.Enabled = true;
                alignmentToolStripMenuItem.Enabled = true;
                cutToolStripButton.Enabled = true;
                deleteToolStripMenuItem.Enabled = true;
                if (copied == true)
                {
                    pasteToolStripMenuItem.Enabled = true;
                    pasteToolStripButton.Enabled = true;
                }
                copyToolStripButton.Enabled = true;
                resizeToolStripButton.Enabled = true;
                sameWidthToolStripButton.Enabled = true;
                sameHeightToolStripButton.Enabled = true;

                alignLeftToolStripMenuItem.Enabled = true;
                alignRightToolStripMenuItem.Enabled = true;
                alignTopToolStripMenuItem.Enabled = true;
                alignBottomToolStripMenuItem.Enabled = true;
                alignLeftToolStripButton.Enabled = true;
                alignRightToolStripButton.Enabled = true;
                alignTopToolStripButton.Enabled = true;
                alignBottomToolStripButton.Enabled = true;
                horizontalMiddleToolStripButton.Enabled = true;
                verticalMiddleToolStripButton.Enabled = true;

                horizontalSpacingToolStripMenuItem.Enabled = true;
                // Equal horizontal spacing is enabled only in this branch, that is, only when more
                // than two fields are selected.
                equalHorizontalSpacingToolStripMenuItem.Enabled = true;
                increaseHorizontalSpacingToolStripMenuItem.Enabled = true;
                decreaseHorizontalSpacingToolStripMenuItem.Enabled = true;
                removeHorizontalSpacingToolStripMenuItem.Enabled = true;
                equalHorizontalSpacingToolStripButton.Enabled = true;
                increaseHorizontalSpacingToolStripButton.Enabled = true;
                decreaseHorizontalSpacingToolStripButton.Enabled = true;
                removeHorizontalSpacingToolStripButton.Enabled = true;

                verticalSpacingToolStripMenuItem.Enabled = true;
                // Equal vertical spacing likewise becomes available only with more than two
                // fields.
                equalVerticalSpacingToolStripMenuItem.Enabled = true;
                increaseVerticalSpacingToolStripMenuItem1.Enabled = true;
                decreaseVerticalSpacingToolStripMenuItem1.Enabled = true;
                removeVerticalSpacingToolStripMenuItem1.Enabled = true;
                equalVerticalSpacingToolStripButton.Enabled = true;
                increaseVerticalSpacingToolStripButton.Enabled = true;
                decreaseVerticalSpacingToolStripButton.Enabled = true;
                removeVerticalSpacingToolStripButton.Enabled = true;
            }
        }

        /// <summary>
        /// Refreshes the status bar panels from m_ApplicationData each time it is called. It also
        /// resets TopMost to match TouchMode, so every status refresh reasserts the touch-mode
        /// window order.
        /// </summary>
        private void UpdateStatusBar()
        {
            if (m_ApplicationData.TouchMode == true)
            {
                this.TopMost = true;
            }
            else
            {
                this.TopMost = false;
            }
            // These defaults are only read when a label is loaded; otherwise the else branch below
            // sets fixed text.
            bool valid = false;
            FieldStatus fStatus = FieldStatus.ValidDesign;
            // The tooltips are re-read from the language resource on every call, so a language
            // change shows up on the next refresh.
            PrinterStatusBarPanel.ToolTipText = m_ApplicationData.LanguageResource.GetString("Printer name");
            ScaleStatusBarPanel.ToolTipText = m_ApplicationData.LanguageResource.GetString("Scale name");
            CursorPositionStatusBarPanel.ToolTipText = m_ApplicationData.LanguageResource.GetString("Cursor Position");
            FieldNameStatusBarPanel.ToolTipText = m_ApplicationData.LanguageResource.GetString("Field Name");
            ZoomLevelStatusBarPanel.ToolTipText = m_ApplicationData.LanguageResource.GetString("Zoom Level");
            LabelSizeStatusBarPanel.ToolTipText = m_ApplicationData.LanguageResource.GetString("Label Size");
            if (m_ApplicationData.LabelDesign != null)
            {
                // For imperial measurement, the width and height are converted with UnitsToInches
                // and rounded to two decimals. For example, a converted width of 2.3456 is shown
                // as 2.35. Any other MeasurementType shows TempLabelWidth and TempLabelHeight
                // unconverted.
                if (m_ApplicationData.MeasurementType == "imperial")
                {
                    LabelSizeStatusBarPanel.Text = m_ApplicationData.LanguageResource.GetString("Label Size") + " : " + m_ApplicationData.LanguageResource.GetString("Width") + " = " + Math.Round(m_ApplicationData.UnitsToInches(m_ApplicationData.TempLabelWidth), 2) + ", " + m_ApplicationData.LanguageResource.GetString("Height") + " = " + Math.Round(m_ApplicationData.UnitsToInches(m_ApplicationData.TempLabelHeight), 2);
                }
                else
                {
                    LabelSizeStatusBarPanel.Text = m_ApplicationData.LanguageResource.GetString("Label Size") + " : " + m_ApplicationData.LanguageResource.GetString("Width") + " = " + m_ApplicationData.TempLabelWidth + ", " + m_ApplicationData.LanguageResource.GetString("Height") + " = " + m_ApplicationData.TempLabelHeight;                    
                }
                ScaleStatusBarPanel.Text = m_ApplicationData.LanguageResource.GetString("Scale name") + ": " + m_ApplicationData.LabelDesign.ScaleName;
                PrinterStatusBarPanel.Text = m_ApplicationData.LanguageResource.GetString("Printer name") + ": " + m_ApplicationData.LabelDesign.PrinterName;
                // When the label allows overlap, the FieldOverlap bit is cleared from the local
                // copy fStatus only. The label's own Status is left unchanged. For example,
                // FieldOut | FieldOverlap with overlap allowed leaves FieldOut, so the design is
                // still reported as invalid.
                valid = m_ApplicationData.LabelDesign.OverlapAllowed;
                fStatus = m_ApplicationData.LabelDesign.Status;
                if (valid == true)
                {
                    fStatus = fStatus & ~FieldStatus.FieldOverlap;
                }
                if (fStatus == FieldStatus.ValidDesign)
                {
                    LabelStatusBarPanel.Text = m_ApplicationData.LanguageResource.GetString("Valid design");
                    LabelStatusBarPanel.ToolTipText = m_ApplicationData.LanguageResource.GetString("");
                }
                else
                {
                    // The tooltip is built with one line per fault flag, starting from a fixed
                    // prefix.
                    string msg = "Field(s):";
                    LabelStatusBarPanel.Text = m_ApplicationData.LanguageResource.GetString("Invalid design");
                    // Each test masks LabelDesign.Status directly rather than fStatus, so the
                    // reasons listed come from the unmasked flags.
                    if ((FieldStatus.FieldCopyCountError & m_ApplicationData.LabelDesign.Status) > 0)
                    {
                        msg += "\ncopy count exceeded";
                    }
                    if ((FieldStatus.ExceedFieldCount & m_ApplicationData.LabelDesign.Status) > 0)
                    {
                        msg += "\nexceed label field count";
                    }
                    if ((FieldStatus.FieldOut & m_ApplicationData.LabelDesign.Status) > 0)
                    {
                        msg += "\noff label";
                    }
                    if ((FieldStatus.FieldOverlap & m_ApplicationData.LabelDesign.Status) > 0)
                    {
                        msg += "\noverlapping";
                    }
                    // The whole multi-line message is passed to GetString as a single lookup key.
                    LabelStatusBarPanel.ToolTipText = m_ApplicationData.LanguageResource.GetString(msg);
                }
            }
            else
            {
                // With no label loaded, each panel keeps its caption but shows no value, and the
                // label status text is cleared.
                LabelSizeStatusBarPanel.Text = m_ApplicationData.LanguageResource.GetString("Label Size") + " : ";
                ScaleStatusBarPanel.Text = m_ApplicationData.LanguageResource.GetString("Scale name") + ": ";
                PrinterStatusBarPanel.Text = m_ApplicationData.LanguageResource.GetString("Printer name") + ": ";
                LabelStatusBarPanel.Text = "";
                LabelStatusBarPanel.ToolTipText = m_ApplicationData.LanguageResource.GetString("Label status");
            }
            // The zoom is shown as the raw Zoom value followed by a percent sign.
            ZoomLevelStatusBarPanel.Text = m_ApplicationData.LanguageResource.GetString("Zoom") + " : " + m_ApplicationData.Zoom + "%";
            // The cursor panel is relocalized only while it still holds this exact English default
            // text. Once any other position text has been written, it is left alone.
            if (CursorPositionStatusBarPanel.Text == "Position : 100.0, 100.0")
            {
                CursorPositionStatusBarPanel.Text = m_ApplicationData.LanguageResource.GetString("Position") + " : 100.0, 100.0";
            }
        }

        /// <summary>
        /// Applies one icon size to the file, edit, view and format toolstrips. On each strip only
        /// the first item's Size is set; the other items are sized by ImageScalingSize. Each strip
        /// must have at least one item. Layout is suspended so the four changes are applied in one
        /// pass, and PerformLayout then forces the recalculation.
        /// </summary>
        private void PopulateToolstrip(Size sz)
        {
            this.SuspendLayout();
            fileToolStrip.ImageScalingSize = sz;
            fileToolStrip.Items[0].Size = sz;            
            editToolStrip.ImageScalingSize = sz;
            editToolStrip.Items[0].Size = sz;
            viewToolStrip.ImageScalingSize = sz;
            viewToolStrip.Items[0].Size = sz;            
            formatToolStrip.ImageScalingSize = sz;
            formatToolStrip.Items[0].Size = sz;
            this.ResumeLayout();
            this.PerformLayout();
        }

        /// <summary>
        /// Prepares the window in a fixed order. First the toolbar size is set from touch mode and
        /// toolbar items are removed according to the flags. Next the saved settings are applied.
        /// Touch mode then overrides the window state. Finally, the resulting bounds are captured
        /// and focusTimer is started. The bounds are read only after every state change so they
        /// reflect the final window.
        /// </summary>
        private void SetupForm()
        {                        
            // These locals are captured by the delegate below. If the delegate throws before
            // assigning them, these defaults remain, and windowState "Normal" is what the
            // touch-mode check further down sees.
            string windowState = "Normal";
            int height = 0;
            int width = 0;
            int top = 0;
            int left = 0;

            tempTB.Tag = "Previous";

            // Every repaint of the third child control of labelPropertyGrid runs MakeTopMost,
            // which keeps reapplying the TopMost rule while the grid is on screen.
            labelPropertyGrid.Controls[2].Paint += new PaintEventHandler(MakeTopMost);
            if (m_ApplicationData.TouchMode == true)
            {                
                // Touch mode uses 24x24 toolbar images and full screen. Otherwise it uses 16x16
                // images, no full screen, and TopMost is turned off.
                FullScreen = true;
                Size sz = new Size(24, 24);
                PopulateToolstrip(sz);
            }
            else
            {
                this.TopMost = false;
                FullScreen = false;
                Size sz = new Size(16, 16);
                PopulateToolstrip(sz);
            }
            // These items are removed from the strips rather than hidden, so they stay absent for
            // the life of the form.
            if (disableTouch == true)
            {
                viewToolStrip.Items.Remove(touchModeToolStripButton);
            }
            if (editOnly == true)
            {
                fileToolStrip.Items.Remove(closeToolStripButton);
                fileToolStrip.Items.Remove(newStationeryToolStripButton);
                fileToolStrip.Items.Remove(newLabelToolStripButton);
                fileToolStrip.Items.Remove(openToolStripButton);
            }
            // The print button is kept only when MPMode is on.
            if (m_ApplicationData.MPMode == false)
            {
                fileToolStrip.Items.Remove(printToolStripButton);                
            }          
            // Reads the saved window state, position, size and grid column widths from the user
            // settings. Because it runs through DynamicInvoke, any exception it throws arrives
            // wrapped in a TargetInvocationException, which is what the catch below unwraps.
            MethodInvoker invoker = delegate
            {
                windowState = LabelDesigner.Properties.Settings.Default.Window_State;
                left = LabelDesigner.Properties.Settings.Default.Window_PositionX;
                top = LabelDesigner.Properties.Settings.Default.Window_PositionY;
                width = LabelDesigner.Properties.Settings.Default.Window_Width;
                height = LabelDesigner.Properties.Settings.Default.Window_Height;
                // A negative saved width falls back to 150 for a name column and 100 for a value
                // column. Zero is accepted as a saved width.
                if (LabelDesigner.Properties.Settings.Default.Field_Property_Column_Width >= 0)
                {                  
                    (fieldPropertyGrid.Controls["dataGrid1"] as DataGrid).TableStyles[0].GridColumnStyles[0].Width = LabelDesigner.Properties.Settings.Default.Field_Property_Column_Width;
                }
                else
                {
                    (fieldPropertyGrid.Controls["dataGrid1"] as DataGrid).TableStyles[0].GridColumnStyles[0].Width = 150;
                }
                if (LabelDesigner.Properties.Settings.Default.Field_Value_Column_Width >= 0)
                {                    
                    (fieldPropertyGrid.Controls["dataGrid1"] as DataGrid).TableStyles[0].GridColumnStyles[1].Width = LabelDesigner.Properties.Settings.Default.Field_Value_Column_Width;
                }
                else
                {
                    (fieldPropertyGrid.Controls["dataGrid1"] as DataGrid).TableStyles[0].GridColumnStyles[1].Width = 100;
                }
                // The label grid uses the same fallback widths as the field grid: 150 and 100.
                if (LabelDesigner.Properties.Settings.Default.Label_Property_Column_Width >= 0)
                {
                    (labelPropertyGrid.Controls["dataGrid1"] as DataGrid).TableStyles[0].GridColumnStyles[0].Width = LabelDesigner.Properties.Settings.Default.Label_Property_Column_Width;
                }
                else
                {
                    (labelPropertyGrid.Controls["dataGrid1"] as DataGrid).TableStyles[0].GridColumnStyles[0].Width = 150;
                }
                if (LabelDesigner.Properties.Settings.Default.Label_Value_Column_Width >= 0)
                {
                    (labelPropertyGrid.Controls["dataGrid1"] as DataGrid).TableStyles[0].GridColumnStyles[1].Width = LabelDesigner.Properties.Settings.Default.Label_Value_Column_Width;
                }
                else
                {
                    (labelPropertyGrid.Controls["dataGrid1"] as DataGrid).TableStyles[0].GridColumnStyles[1].Width = 100;
                }

                // When _maximize is set, the saved state is ignored and the window is simply
                // maximized. Otherwise "FullScreen" gives a borderless maximized window,
                // "Maximized" only maximizes, and "Normal" restores the saved bounds. Any other
                // string leaves the window as it is.
                if (_maximize == false)
                {
                    if (windowState == "FullScreen")
                    {
                        tempkeyvalue = false;
                        FullScreen = true;
                        this.FormBorderStyle = FormBorderStyle.None;
                        this.WindowState = FormWindowState.Maximized;
                    }
                    else if (windowState == "Maximized")
                    {
                        this.WindowState = FormWindowState.Maximized;
                    }
                    else if (windowState == "Normal")
                    {
                        this.Left = left;
                        this.Top = top;
                        this.Width = width;
                        this.Height = height;
                    }
                }
                else
                {
                    this.WindowState = FormWindowState.Maximized;
                }
            };
            try
            {
                // If reading or applying the settings fails, the inner exception's message is
                // shown and Application.Exit is called. The rest of this method still runs after
                // Exit returns.
                invoker.DynamicInvoke();
            }
            catch (TargetInvocationException ex)
            {
                CustomMessageBox.Show(ex.InnerException.Message.ToString(), m_ApplicationData.LanguageResource.GetString("Save Window Settings Error"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                Application.Exit();
            }
            // Touch mode overrides whatever state was restored and forces a borderless, maximized,
            // topmost window.
            if (m_ApplicationData.TouchMode == true)
            {
                if (windowState != "FullScreen")
                {                             
                    // The taskbar is touched only when this form is not docked in a DockPanel and
                    // the saved state is not FullScreen. Its visibility before hiding is kept in
                    // taskbarStatus so StartupSetting can put it back.
                    if (base.DockPanel == null)
                    {                        
                        // Shell_TrayWnd is the window class of the Windows taskbar.
                        IntPtr hwnd = NativeMethods.FindWindow("Shell_TrayWnd", "");
                        taskbarStatus = NativeMethods.IsWindowVisible(hwnd);
                        NativeMethods.ShowWindow(hwnd, SW_HIDE);
                    }
                }
                tempkeyvalue = false;
                this.FormBorderStyle = FormBorderStyle.None;
                this.WindowState = FormWindowState.Maximized;
                this.TopMost = true;
                this.Focus();
            }
            // The captured bounds are widened by 4 pixels on each side, and the height is reduced
            // by 20. For example, Top 100, Left 50, Width 800 and Height 600 give formTop 96,
            // formLeft 46, formWidth 808 and formHeight 580.
            formTop = this.Top - 4;
            formLeft = this.Left - 4;
            formWidth = this.Width + 8;
            formHeight = this.Height - 20;
            // The timer is started last, once the stored bounds match the final window.
            focusTimer.Start();
        }

        /// <summary>
        /// Applies only in touch mode. While a window titled "Keyboard Form" exists, this form
        /// drops TopMost so it does not stay above that window; when there is no such window,
        /// TopMost is switched back on. Each assignment is made only when the value actually
        /// changes.
        /// </summary>
        private void LabelDesignerForm_Deactivate(object sender, EventArgs e)
        {
            if (m_ApplicationData.TouchMode == true)
            {
                IntPtr hWnd = NativeMethods.FindWindow(null, "Keyboard Form");                
                if (hWnd != IntPtr.Zero)
                {
                    if (this.TopMost == true)
                    {
                        this.TopMost = false;
                    }                    
                }
                else
                {
                    if (this.TopMost == false)
                    {
                        this.TopMost = true;
                    }                    
                }
            }
        }

        /// <summary>
        /// Paint handler wired up in SetupForm. It makes TopMost match TouchMode, assigning only
        /// when the current value differs.
        /// </summary>
        private void MakeTopMost(object sender, PaintEventArgs e)
        {
            if (m_ApplicationData.TouchMode == true)
            {
                if (this.TopMost == false)
                {
                    this.TopMost = true;
                }
            }
            else
            {
                if (this.TopMost != false)
                {
                    this.TopMost = false;
                }
            }
        }

        /// <summary>
        /// Applies the normal-mode scrollbar settings. When the form is not docked, it then shows
        /// or hides the taskbar according to taskbarStatus, the visibility SetupForm recorded
        /// before it hid the taskbar in touch mode.
        /// </summary>
        private void StartupSetting()
        {
            ScrollBarSetting.Settings.NormalModeSetting();
            if (base.DockPanel == null)
            {
                IntPtr hwnd = NativeMethods.FindWindow("Shell_TrayWnd", "");
                if (taskbarStatus == true)
                {
                    NativeMethods.ShowWindow(hwnd, SW_SHOW);
                }
                else
                {
                    NativeMethods.ShowWindow(hwnd, SW_HIDE);
                }
            }
        }

        #region PropertyGrid Delegate

        /// <summary>
        /// Runs after a label-level attribute is edited. The orientation is checked first; if it is
        /// invalid, the method returns before any logging, undo update, LabelChanged flag or redraw
        /// happens.
        /// </summary>
        private void labelPropertyGrid_AttributeChanged(object sender, AttributeChangedEventArgs e)
        {
            // the input should only be 0, 90, 180, 270                  
            float orientationInput = 0;
            // With no label loaded, the orientation stays 0, which passes the check.
            if (m_ApplicationData.LabelDesign != null)
            {
                orientationInput = m_ApplicationData.LabelDesign.LabelOrientation;
            }
            // Only 0, 90, 180 and 270 pass this check. For example, 45 shows the message, sets
            // LabelOrientationError and returns, while 90 clears the flag and continues.
            if (orientationInput != 0 && orientationInput != 90 && orientationInput != 180 && orientationInput != 270)
            {
                CustomMessageBox.Show(m_ApplicationData.LanguageResource.GetString("Label Orientation value must be one of the following in Scale Capability File \n0, 90, 180, 270"), m_ApplicationData.LanguageResource.GetString("Invalid Label Orientation Value"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, m_ApplicationData.MBOption);
                m_ApplicationData.LabelOrientationError = true;
                return;
            }
            else
            {
                m_ApplicationData.LabelOrientationError = false;
            }
            if (m_ApplicationData.LabelDesign != null)
            {
                if (m_ApplicationData.LabelOrientationError == false)
                {
                    // The design area's feed direction follows the label's orientation.
                    labelDesignArea.FeedDirection = m_ApplicationData.LabelDesign.LabelOrientation;
                }
            }
            // The label-level entry is logged with false and no field key, unlike the field
            // handler, which passes true and the field's UniqueKey.
            auditLog.WriteLog(false, e.Attribute.ScreenName, e.Attribute.Value);
            // The undo menu item and button follow whether HistoryManager holds an undo step after
            // this edit.
            if (HistoryManager.RetrieveManager().HasUndo() == true)
            {
                undoToolStripMenuItem.Enabled = true;
                undoToolStripButton.Enabled = true;
            }
            else
            {
                undoToolStripMenuItem.Enabled = false;
                undoToolStripButton.Enabled = false;
            }
            LabelChanged = true;
            if (m_ApplicationData.LabelDesign != null)
            {
                // The rotation is applied before UpdateLabelArea so the redraw uses the new
                // orientation.
                UpdateLabelRotation(m_ApplicationData.LabelDesign.LabelOrientation);
            }
            labelDesignArea.UpdateLabelArea();
            UpdateStatusBar();
        }

        /// <summary>
        /// Runs after a field attribute is edited. The feed direction, redraw, LabelChanged flag
        /// and status refresh always happen. Logging requires a selected field, and the undo,
        /// rename and z-order steps are also skipped while a field is being moved.
        /// </summary>
        private void fieldPropertyGrid_AttributeChanged(object sender, AttributeChangedEventArgs e)
        {                        
            if (m_ApplicationData.LabelDesign != null)
            {
                labelDesignArea.FeedDirection = m_ApplicationData.LabelDesign.LabelOrientation;
            }
            if (fieldPropertyGrid.SelectedField != null)
            {
                auditLog.WriteLog(true, fieldPropertyGrid.SelectedField.UniqueKey, e.Attribute.ScreenName, e.Attribute.Value);
                // While the design area reports a field being moved, only the audit entry above is
                // written for this edit.
                if (!labelDesignArea.FieldMoving)
                {
                    if (HistoryManager.RetrieveManager().HasUndo() == true)
                    {
                        undoToolStripMenuItem.Enabled = true;
                        undoToolStripButton.Enabled = true;
                    }
                    else
                    {
                        undoToolStripMenuItem.Enabled = false;
                        undoToolStripButton.Enabled = false;
                    }
                    // The custom_name check compares names case-insensitively and acts only when
                    // the value actually changed.
                    if (e.Attribute.ScreenName.ToUpperInvariant() == "custom_name".ToUpperInvariant() && e.Attribute.OldValue != e.Attribute.Value)
                    {
                        string oldScreenName;
                        string newScreenName = "";
                        foreach (LabelField field in labelDesignArea.RetrieveSelectedFields())
                        {
                            // The list text is built from UniqueKey: the "FieldType_" prefix
                            // becomes a space, ScreenName is replaced by ScreenText, and that text
                            // is then localized. For example, UniqueKey "barcode_code 2" with
                            // FieldType "barcode", ScreenName "code" and ScreenText "Code" becomes
                            // " Code 2" before localization.
                            oldScreenName = field.UniqueKey.Replace(field.FieldType + "_", " ").Replace(field.ScreenName, field.ScreenText).Replace(field.ScreenText, m_ApplicationData.LanguageResource.GetString(field.ScreenText));
                            // Only fields with OverrideFieldName take the new ScreenText. The new
                            // list text is built with the same recipe as the old one, so
                            // ReplaceListText can find the old entry and replace it.
                            if (field.OverrideFieldName == true)
                            {
                                field.ScreenText = e.Attribute.RetrieveScreenValue();
                                newScreenName = field.UniqueKey.Replace(field.FieldType + "_", " ").Replace(field.ScreenName, field.ScreenText).Replace(field.ScreenText, m_ApplicationData.LanguageResource.GetString(field.ScreenText));
                                labelFieldList.ReplaceListText(oldScreenName, newScreenName);
                            }
                        }
                        // When several fields are selected, the header shows no field name and the
                        // status panel is cleared. With one field, both show its localized text
                        // followed by CopyNumber, formatted with the invariant culture.
                        if (labelDesignArea.RetrieveSelectedFields().Count > 1)
                        {
                            fieldPropertyGrid.HeaderName = m_ApplicationData.LanguageResource.GetString("Field Attribute") + " : ";
                            FieldNameStatusBarPanel.Text = "";
                        }
                        else
                        {
                            LabelField field = labelDesignArea.RetrieveSelectedField();
                            fieldPropertyGrid.HeaderName = m_ApplicationData.LanguageResource.GetString("Field Attribute") + " : " + m_ApplicationData.LanguageResource.GetString(field.ScreenText) + " " + field.CopyNumber.ToString(CultureInfo.InvariantCulture);
                            FieldNameStatusBarPanel.Text = m_ApplicationData.LanguageResource.GetString(field.ScreenText) + " " + field.CopyNumber.ToString(CultureInfo.InvariantCulture);
                        }
                    }
                    // Changing foreground_field reorders all selected fields in the label.
                    // UpdateMenuToolbar then runs again so the z-order commands reflect the new
                    // value.
                    if (e.Attribute.FileName == "foreground_field")
                    {
                        if (e.Attribute.Value != "true")
                        {
                            labelDesignArea.LabelDesign.SwapSendToBack(labelDesignArea.RetrieveSelectedFields());
                        }
                        else
                        {
                            labelDesignArea.LabelDesign.SwapBringToFront(labelDesignArea.RetrieveSelectedFields());
                        }
                        UpdateMenuToolbar(labelDesignArea.RetrieveSelectedFields().Count);
                    }
                }
            }
            // This runs even when no field is selected, so the area is redrawn and the label
            // marked as changed after any edit from this grid.
            labelDesignArea.UpdateLabelDesignArea();
            LabelChanged = true;            
            UpdateStatusBar();
        }
        #endregion
    }
}

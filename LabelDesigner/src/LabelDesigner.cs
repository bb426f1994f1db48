/*
 * Defines two serializable exception types and part of the main designer form: a toolbar click
 * handler that routes each button to its design action, a touch-mode tooltip shown from a
 * background thread, and a Shown handler that sets up the window. Toolbar clicks go to form
 * methods, and actions that change fields then call UpdateFieldsStatus and UpdateStatusBar so the
 * status bar shows the new layout. The tooltip logic shares the fields tb, thToolTip, tmrRunning
 * and TTipText between the UI thread and one worker thread. tmrRunning also decides whether a
 * toolbar click is acted on in touch mode.
 */
using System;
using System.Threading;
using System.Runtime.Serialization;
using System.Windows.Forms;
using Database;
using LabelDesigner.UI;
using WeifenLuo.WinFormsUI.Docking;

namespace LabelDesigner
{
	/// <summary>
	/// Exception with the usual four constructors, including the protected serialization
	/// constructor, so it can be serialized and rebuilt like the base Exception.
	/// </summary>
	[Serializable]
	public class InvalidLicenseException : Exception
	{
		public InvalidLicenseException()
		{
		}
		
		public InvalidLicenseException(string message) : base(message)
		{
		}
		
		public InvalidLicenseException(string message, Exception innerException) : base(message,innerException)
		{
		}
		
		/// <summary>
		/// Needed for serializable exceptions: rebuilds the instance from SerializationInfo when it
		/// is deserialized.
		/// </summary>
		protected InvalidLicenseException(SerializationInfo info, StreamingContext context) : base(info,context)
		{
		}
	}
	
	/// <summary>
	/// Exception with the same four-constructor serializable pattern as InvalidLicenseException.
	/// </summary>
	[Serializable]
	public class CompatibilityException : Exception
	{
		public CompatibilityException()
		{
		}
		
		public CompatibilityException(string message) : base(message)
		{
		}
		
		public CompatibilityException(string message, Exception innerException) : base(message,innerException)
		{
		}
		
		protected CompatibilityException(SerializationInfo info, StreamingContext context) : base(info,context)
		{
		}
	}
	
	public partial class LabelDesignerForm : DockContent
	{
		/// <summary>
		/// Ok is zero and each other value is a distinct power of two (1 up to 128), so each code
		/// sets its own single bit.
		/// </summary>
		private enum ReturnCodes 
		{
			Ok=0,
			Saved=1,
			SavedAs=2,
			Canceled=4,
			InternalError=8,
			TemplateError=16,
			TemplateFileNotFound=32,
			CommandArgError=64,
			FileNotFound=128
		}
		/// <summary>
		/// Static, so one value is shared by every instance of the form; it starts as true.
		/// </summary>
		private static bool taskbarStatus=true;
		
		#region ToolStripButton_Click()
		// Scan application's menu button click events
		private void ToolStrip_ItemClicked(object sender, ToolStripItemClickedEventArgs e)
		{
            // Simplifies to "not touch mode, or tmrRunning". In touch mode a click is handled only
            // while tmrRunning is still set. Once the tooltip thread's finally block clears it
            // after its 500 ms wait, or StopToolTipTimer clears it, the click is ignored.
            if (!m_ApplicationData.TouchMode || (m_ApplicationData.TouchMode && tmrRunning))
            {
                if (e.ClickedItem.Equals(exitToolStripButton))
                {
                    ExitApplication();
                }
                else if (e.ClickedItem.Equals(newLabelToolStripButton))
                {
                    // If SaveDesignAndContinue returns false the current design stays open and no
                    // dialog appears.
                    if (!SaveDesignAndContinue())
                        return;
                    NewLabelForm newLabelForm = new NewLabelForm(m_ApplicationData);
                    // In touch mode the dialog is made TopMost so it stays in front. Otherwise it
                    // is a normal window.
                    if (m_ApplicationData.TouchMode)
                    {
                        newLabelForm.TopMost = true;
                    }
                    else
                    {
                        newLabelForm.TopMost = false;
                    }
                    if (newLabelForm.ShowDialog() == DialogResult.OK)
                    {
                        // The old design is closed only after the user confirms with OK.
                        // Cancelling the dialog leaves the current design in place.
                        CloseDesign();
                        // The dialog's LabelDesignName is passed twice, in the first and sixth
                        // positions, and empty strings are passed for the fourth and seventh
                        // arguments.
                        CreateNewLabel(newLabelForm.LabelDesignName, newLabelForm.ScaleFile, newLabelForm.PrinterFile, "", newLabelForm.StationeryName,
                                       newLabelForm.LabelDesignName, "");
                        UpdateStatusBar();
                    }
                }
                else if (e.ClickedItem.Equals(newStationeryToolStripButton))
                {
                    DefineLabelForm defineLabelForm = new DefineLabelForm(m_ApplicationData);
                    if (m_ApplicationData.TouchMode)
                    {
                        defineLabelForm.TopMost = true;
                    }
                    else
                    {
                        defineLabelForm.TopMost = false;
                    }
                    // Unlike the new-label dialog, this one is shown with ParentForm as its owner.
                    defineLabelForm.ShowDialog(ParentForm);
                }
                else if (e.ClickedItem.Equals(editStationeryToolStripButton))
                {
                    EditLabelForm editLabelForm = new EditLabelForm(m_ApplicationData);
                    if (m_ApplicationData.TouchMode)
                    {
                        editLabelForm.TopMost = true;
                    }
                    else
                    {
                        editLabelForm.TopMost = false;
                    }
                    editLabelForm.ShowDialog(ParentForm);
                }

                else if (e.ClickedItem.Equals(openToolStripButton))
                {
                    // Unlike New and Close, this branch does not call SaveDesignAndContinue here.
                    OpenDesign();
                }
                else if (e.ClickedItem.Equals(closeToolStripButton))
                {
                    if (!SaveDesignAndContinue())
                        return;
                    CloseDesign();
                }
                else if (e.ClickedItem.Equals(saveExitToolStripButton))
                {
                    SaveAndExit();
                }
                else if (e.ClickedItem.Equals(saveToolStripButton))
                {
                    // tempsave is set before a plain Save. The Save As branch does not set it.
                    tempsave = true;
                    SaveDesign();
                }
                else if (e.ClickedItem.Equals(saveAsToolStripButton))
                {
                    SaveDesignAs();
                }
                else if (e.ClickedItem.Equals(printToolStripButton))
                {
                    printLabel();
                }
                else if (e.ClickedItem.Equals(undoToolStripButton))
                {
                    UndoDesign();
                    // Undo, cut, paste, resize, nudge, align and spacing actions all refresh field
                    // status and then the status bar. Copy, select-all, zoom and grid actions do
                    // not.
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(cutToolStripButton))
                {
                    CutFields();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(copyToolStripButton))
                {
                    CopyFields();
                }
                else if (e.ClickedItem.Equals(pasteToolStripButton))
                {
                    PasteFields();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(selectAllToolStripButton))
                {
                    SelectAllFields();
                }
                else if (e.ClickedItem.Equals(resizeToolStripButton))
                {
                    ResizeFields();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(sameWidthToolStripButton))
                {
                    SameWidth();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(sameHeightToolStripButton))
                {
                    SameHeight();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(nudgeLeftToolStripButton))
                {
                    // Nudges move the selected fields through labelDesignArea directly instead of
                    // through a form method.
                    labelDesignArea.FieldMovementLeft();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(nudgeRightToolStripButton))
                {
                    labelDesignArea.FieldMovementRight();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(nudgeUpToolStripButton))
                {
                    labelDesignArea.FieldMovementUp();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(nudgeDownToolStripButton))
                {
                    labelDesignArea.FieldMovementDown();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(zoomOutToolStripButton))
                {
                    ZoomOut();
                }
                else if (e.ClickedItem.Equals(zoomInToolStripButton))
                {
                    ZoomIn();
                }
                else if (e.ClickedItem.Equals(zoomActualToolStripButton))
                {
                    ZoomActual();
                }
                else if (e.ClickedItem.Equals(touchModeToolStripButton))
                {
                    TouchModeToggle();
                }
                else if (e.ClickedItem.Equals(snapToGridToolStripButton))
                {
                    SnapToGrid();
                }
                else if (e.ClickedItem.Equals(gridSetupToolStripButton))
                {
                    GridSetup();
                }
                else if (e.ClickedItem.Equals(alignLeftToolStripButton))
                {
                    AlignFields(FieldAlignment.Left);
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(alignRightToolStripButton))
                {
                    AlignFields(FieldAlignment.Right);
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(alignTopToolStripButton))
                {
                    AlignFields(FieldAlignment.Top);
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(alignBottomToolStripButton))
                {
                    AlignFields(FieldAlignment.Bottom);
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(horizontalMiddleToolStripButton))
                {
                    HorizontalMiddle();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(verticalMiddleToolStripButton))
                {
                    VerticalMiddle();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(equalHorizontalSpacingToolStripButton))
                {
                    EqualHorizontalSpacing();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(increaseHorizontalSpacingToolStripButton))
                {
                    IncreaseHorizontalSpacing();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(decreaseHorizontalSpacingToolStripButton))
                {
                    DecreaseHorizontalSpacing();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(removeHorizontalSpacingToolStripButton))
                {
                    RemoveHorizontalSpacing();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(equalVerticalSpacingToolStripButton))
                {
                    EqualVerticalSpacing();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(increaseVerticalSpacingToolStripButton))
                {
                    IncreaseVerticalSpacing();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(decreaseVerticalSpacingToolStripButton))
                {
                    DecreaseVerticalSpacing();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
                else if (e.ClickedItem.Equals(removeVerticalSpacingToolStripButton))
                {
                    RemoveVerticalSpacing();
                    m_ApplicationData.LabelDesign.UpdateFieldsStatus();
                    UpdateStatusBar();
                }
            }
		}
        
		#endregion
		
		#region ToolStripButton tooltip
		//In touch mode, holding a toolstripbutton down displays its tooltip
        private void ToolStripButton_MouseDown(object sender, MouseEventArgs e)
        {
            
            // Compares the exact runtime type name, so only these two item types start the touch
            // tooltip. A subclass of either type would not match.
            if (sender.GetType().Name == "ToolStripButton"  || sender.GetType().Name=="ToolStripDropDownButton") 
            {
                if (m_ApplicationData.TouchMode)
                {
                    // The pressed item is stored in tb for the worker thread to read its tooltip
                    // text.
                    tb = (ToolStripItem)sender;
                    // Only one tooltip thread is started while tmrRunning is set. Holding a second
                    // button does not start another.
                    if (!tmrRunning)
                    {

                        thToolTip = new Thread(new System.Threading.ParameterizedThreadStart(tmrStart_Tick));
                        thToolTip.Start();
                        // The flag is set after Start. This is in time because the worker sleeps
                        // 500 ms before it checks tmrRunning.
                        tmrRunning = true;
                    }
                }
                   
            }
           
        }
        private void ToolStripButton_MouseLeave(object sender, EventArgs e)
        {
            // Leaving the button removes any visible tip and stops a pending one, so the tip never
            // shows for a button the pointer has left.
            TTipText.Destroy();
            if (tmrRunning)
            {
                StopToolTipTimer();
            }
        }

        private void ToolStripButton_MouseUp(object sender, MouseEventArgs e)
        {
            // Releasing the button removes the tip the same way as leaving it.
            TTipText.Destroy();
            if (tmrRunning)
            {
                StopToolTipTimer();
            }
        }
        private void StopToolTipTimer()
        {
            // The flag is cleared first, so a worker that wakes from its sleep skips showing the
            // tip even if it is not aborted.
            tmrRunning = false;
            if (thToolTip != null)
            {
                // The thread is aborted and its reference dropped only in these three states. In
                // any other state, such as after it has finished, thToolTip is left as it is.
                if (thToolTip.ThreadState == ThreadState.Running ||
                   thToolTip.ThreadState == ThreadState.Suspended ||
                   thToolTip.ThreadState == ThreadState.WaitSleepJoin
                   )
                {
                    thToolTip.Abort();
                    thToolTip = null;
                }
            }
        }
        /// <summary>
        /// Runs on the worker thread started in ToolStripButton_MouseDown. It waits 500 ms, and if
        /// the press is still active it shows the tip for tb near the cursor.
        /// </summary>
        private void tmrStart_Tick(Object state)
        {
            try
            {
                System.Threading.Thread.Sleep(500);
               
                if (tmrRunning == true && tb!=null)
                {
                    // Controls may only be touched on the UI thread, so the tooltip work is
                    // wrapped in a delegate and run there with Invoke. Invoke blocks this thread
                    // until the delegate has finished.
                    MethodInvoker del = null;
                   
                    // Skips the Invoke when the form is disposed or being disposed.
                    if (!this.IsDisposed && this.Disposing==false)
                    {
                            del = delegate
                            {
                              
                                // The delegate runs later on the UI thread, so disposal is checked
                                // again there for the design area and the pressed item.
                                if (!labelDesignArea.IsDisposed && !labelDesignArea.Disposing && !tb.IsDisposed)
                                {
                                    // The item's ToolTipText, trimmed, is used as a key into
                                    // LanguageResource. Each "&" in the translated text is doubled
                                    // before it is shown.
                                    TTipText.TipText = m_ApplicationData.LanguageResource.GetString(tb.ToolTipText.ToString().Trim()).Replace("&","&&");
                                    TTipText.CreateToolTip(labelDesignArea.Handle);
                                    // The tip is placed 50 pixels to the right of the cursor, at
                                    // the cursor's height.
                                    TTipText.Show(Cursor.Position.X + 50, Cursor.Position.Y);
                                }
                            };
                            this.Invoke(del);
                           
                    }

                }
            }
            finally
            {
                // Runs whether the tip was shown, skipped or the thread was aborted. This lets the
                // next MouseDown start a new thread.
                tmrRunning = false;
               
            }
        }
		#endregion
		
		#region LabelDesigner.Shown()
		private void LabelDesignerForm_Shown(object sender, EventArgs e)
		{			
			// When ftc or atc is in the Float dock state, Show is called on it here.
			if (ftc.DockState == DockState.Float)
				ftc.Show();
			
			if (atc.DockState == DockState.Float)
				atc.Show();
			
			// The label area is updated before the title is built from its LabelDesign.
			labelDesignArea.UpdateLabelArea();
			// The title is the translated application name followed by the label's LabelId. Any
			// exception while building it is swallowed, so the form still appears with its earlier
			// Text.
			try{
			this.Text = m_ApplicationData.LanguageResource.GetString(m_ApplicationData.ApplicationName) + " (ID = " + labelDesignArea.LabelDesign.LabelId + ")";
			// The dock tab shows the same text as the window title.
			this.TabText = this.Text;
			}
			catch(Exception)
			{}
		}
		#endregion
	}
}

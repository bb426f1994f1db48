/*
 * Wizard window that shows one page's control at a time in the central panel and reports clicks on
 * Back, Next, Finish and Cancel through ButtonClicked. Callers switch pages, show, enable or focus
 * buttons, show messages and toggle a wait overlay through the IWizardHost methods. Each of these
 * first re-invokes itself on the UI thread when called from another thread. Most button changes
 * end by moving focus to Finish when it is usable, then redrawing the buttons. A separate button
 * runs an external diagnostics program and shows its log. Text is translated at construction and
 * again on every language change.
 */
#region
using System;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;
using DormeTo.Utilities.Controls;
using DormeTo.Utilities.Language;
using LAC.Properties;
#endregion

namespace LAC.UI
{
  internal partial class FormHost : Form, IWizardHost
  {
    /// <summary>
    /// Page whose UIControl is currently in panelContainer; SetPage removes that control before
    /// replacing it.
    /// </summary>
    private IWizardPage curpage;
    private readonly LanguageCollection m_langManager = LanguageManagerCollection.GetCreateLanguageManager("LAC");

    public FormHost()
    {
      InitializeComponent();
      // Controls must exist before translation, so InitializeComponent runs first. At this point
      // every wizard button is hidden, so the resize sets no width below Back's 80-pixel minimum.
      m_langManager.LanguageChanged += langManager_LanguageChanged;
      m_langManager.Translate(this);
      PerformButtonResize();
    }

    #region IWizardHost Members

    /// <summary>
    /// Raised only for the four wizard buttons, not for the diagnostics button.
    /// </summary>
    public event EventHandler<ButtonClickEventArgs> ButtonClicked;

    public void SetPage(IWizardPage page)
    {
      MethodInvoker mi = null;
      if (InvokeRequired == true)
      {
        if (mi == null)
          mi = delegate { SetPage(page); };
        Invoke(mi);
        return;
      }

      // The old page's control is removed only if it is still in the panel. A null page just
      // clears the panel.
      if (curpage != null && panelContainer.Controls.Contains(curpage.UIControl))
        panelContainer.Controls.Remove(curpage.UIControl);

      curpage = page;

      if (page != null)
        panelContainer.Controls.Add(curpage.UIControl);
    }

    public void EnableButtton(WizardButton button, bool enable)
    {
      MethodInvoker mi = null;
      if (InvokeRequired == true)
      {
        if (mi == null)
          mi = delegate { EnableButtton(button, enable); };
        Invoke(mi);
        return;
      }

      switch (button)
      {
        case WizardButton.Cancel:
          buttonCancel.Enabled = enable;
          break;
        case WizardButton.Next:
          buttonNext.Enabled = enable;
          break;
        case WizardButton.Back:
          buttonBack.Enabled = enable;
          break;
        case WizardButton.Finish:
          buttonFinish.Enabled = enable;
          break;
      }
      // Enabling Finish this way also pulls focus onto it.
      CorrectFocus();
      ReDrawButtons();
    }

    public void OnSelection()
    {
      // Does nothing when no page is set.
      if (curpage != null)
        curpage.OnSelection();
			
    }

    /// <summary>
    /// This, EnableButttons, SetupButtons, StartWait and EndWait are called by the licence check's
    /// thread; once the wizard is cancelled its window is gone and, as .NET does, they act directly
    /// (Mono still reports InvokeRequired there, and Invoke throws).
    /// </summary>
    public void SetFocusOn(WizardButton button)
    {
      MethodInvoker mi = null;
      if (InvokeRequired == true && IsHandleCreated)
      {
        if (mi == null)
          mi = delegate { SetFocusOn(button); };
        Invoke(mi);
        return;
      }
      switch (button)
      {
        case WizardButton.Cancel:
          FocusButton(buttonCancel);
          break;
        case WizardButton.Next:
          FocusButton(buttonNext);
          break;
        case WizardButton.Back:
          FocusButton(buttonBack);
          break;
        case WizardButton.Finish:
          FocusButton(buttonFinish);
          break;
      }

      ReDrawButtons();
    }

    private void FocusButton(Control ctl)
    {
      if (ctl == null)
        return;
      if (ctl.Visible == false)
        return;

      // GetNextControl with forward=false gives the control before ctl in tab order. Selecting
      // forward from there lands on ctl, or on the next selectable control if ctl cannot take
      // focus.
      SelectNextControl(GetNextControl(ctl, false), true, true, true, true);
    }

    public void EnableButttons(WizardButtons buttons, bool enable)
    {
      MethodInvoker mi = null;
      if (InvokeRequired == true && IsHandleCreated)
      {
        if (mi == null)
          mi = delegate { EnableButttons(buttons, enable); };
        Invoke(mi);
        return;
      }

      // When All is set, all four buttons take the flag and the method returns without
      // CorrectFocus.
      if ((buttons & WizardButtons.All) == WizardButtons.All)
      {
        buttonCancel.Enabled = buttonFinish.Enabled = buttonNext.Enabled = buttonBack.Enabled = enable;
        ReDrawButtons();
        return;
      }

      // A button outside the mask is always disabled. For example, Next|Cancel with enable=true
      // enables Next and Cancel and disables Back and Finish. With enable=false, all four buttons
      // are disabled.
      buttonBack.Enabled = (buttons & WizardButtons.Back) == WizardButtons.Back & enable;
      buttonNext.Enabled = (buttons & WizardButtons.Next) == WizardButtons.Next & enable;
      buttonFinish.Enabled = (buttons & WizardButtons.Finish) == WizardButtons.Finish & enable;
      buttonCancel.Enabled = (buttons & WizardButtons.Cancel) == WizardButtons.Cancel & enable;
      CorrectFocus();
      ReDrawButtons();
    }

    private void CorrectFocus()
    {
      // Finish takes focus whenever it is both visible and enabled, whatever was focused before.
      if (buttonFinish.Visible && buttonFinish.Enabled)
        SetFocusOn(WizardButton.Finish);
    }

    public void SetupButtons(WizardButtons buttons)
    {
      MethodInvoker mi = null;
      if (InvokeRequired == true && IsHandleCreated)
      {
        if (mi == null)
          mi = delegate { SetupButtons(buttons); };
        Invoke(mi);
        return;
      }

      // With All set, the method returns early, leaving AcceptButton, CancelButton and button
      // widths as they were.
      if ((buttons & WizardButtons.All) == WizardButtons.All)
      {
        buttonCancel.Visible = buttonFinish.Visible = buttonNext.Visible = buttonBack.Visible = true;
        return;
      }
      buttonBack.Visible = (buttons & WizardButtons.Back) == WizardButtons.Back;
      buttonNext.Visible = (buttons & WizardButtons.Next) == WizardButtons.Next;
      buttonFinish.Visible = (buttons & WizardButtons.Finish) == WizardButtons.Finish;
      buttonCancel.Visible = (buttons & WizardButtons.Cancel) == WizardButtons.Cancel;

      // CancelButton makes Esc click Cancel; without a visible Cancel, Esc does nothing here.
      if (buttonCancel.Visible)
        CancelButton = buttonCancel;
      else
        CancelButton = null;

      // Cleared first so a hidden button never stays the Enter target. Finish wins over Next when
      // both are shown.
      AcceptButton = null;
      if (buttonFinish.Visible)
        AcceptButton = buttonFinish;
      else if (buttonNext.Visible)
        AcceptButton = buttonNext;

      PerformButtonResize();
      CorrectFocus();
      ReDrawButtons();
    }

    public void ShowMessage(string message)
    {
      ShowMessage(message, string.Empty);
    }

    public void ShowMessage(string message, string messageToAppend)
    {
      MethodInvoker mi = null;
      if (InvokeRequired == true)
      {
        if (mi == null)
          mi = delegate { ShowMessage(message, messageToAppend); };
        Invoke(mi);
        return;
      }

      // Only the message is looked up for translation; messageToAppend is added as-is. The form's
      // title becomes the box caption.
      var text = m_langManager.GetScreenText(message) + messageToAppend;
      CustomMessageBox.ShowMessageBox(this, text, Text, CustomMessageBoxButton.OkOnly, CustomMessageBoxIcon.Information, CustomMessageBoxResult.Ok, m_langManager);
    }

    public void StartWait(string message)
    {
      MethodInvoker mi = null;
      if (InvokeRequired == true && IsHandleCreated)
      {
        if (mi == null)
          mi = delegate { StartWait(message); };
        Invoke(mi);
        return;
      }

      waitProgress.Message = message;
      // The page control is added to the same panel after the overlay, so without BringToFront it
      // would cover the overlay.
      waitProgress.BringToFront();
      waitProgress.Visible = true;
    }

    public void EndWait()
    {
      MethodInvoker mi = null;
      if (InvokeRequired == true && IsHandleCreated)
      {
        if (mi == null)
          mi = delegate { EndWait(); };
        Invoke(mi);
        return;
      }

      waitProgress.Visible = false;
    }

    #endregion

    private void ReDrawButtons()
    {
      // Called after any change to Enabled, Visible or Width of these buttons.
      buttonNext.Redraw();
      buttonFinish.Redraw();
      buttonCancel.Redraw();
      buttonBack.Redraw();
    }

    /// <summary>
    /// Raise ButtonClicked event
    /// </summary>
    /// <param name="button">The wizard button that was clicked.</param>
    private void RaiseButtonClick(WizardButton button)
    {
      // The null check covers the case where nothing has subscribed.
      if (ButtonClicked != null)
        ButtonClicked(this, new ButtonClickEventArgs(button));
    }

    private void langManager_LanguageChanged(object sender, LanguageChangedEventArgs e)
    {
      m_langManager.TranslateNow(this);
      // After retranslation, button widths are brought back into line with one another.
      PerformButtonResize();
    }

    private void PerformButtonResize()
    {
      // s becomes the widest visible button, starting from Back's minimum width. For example, with
      // Back hidden (min 80), Next at 80 and Cancel at 95 visible, s is 95. Back, Next and Finish
      // are then widened to 95, hidden ones included.
      var s = buttonBack.Visible ? Math.Max(buttonBack.MinimumSize.Width, buttonBack.Width) : buttonBack.MinimumSize.Width;
      if (buttonNext.Visible)
        s = s < buttonNext.Width ? buttonNext.Width : s;
      if (buttonCancel.Visible)
        s = s < buttonCancel.Width ? buttonCancel.Width : s;
      if (buttonFinish.Visible)
        s = s < buttonFinish.Width ? buttonFinish.Width : s;

      // Widths only grow here and are never reduced to s.
      if (buttonBack.Width < s)
        buttonBack.Width = s;
      if (buttonNext.Width < s)
        buttonNext.Width = s;
      if (buttonCancel.Width < s)
        buttonCancel.Width = s;
      if (buttonFinish.Width < s)
        buttonFinish.Width = s;

      ReDrawButtons();
    }

    private void buttonNext_Click(object sender, System.EventArgs e)
    {
      RaiseButtonClick(WizardButton.Next);
    }

    private void buttonBack_Click(object sender, System.EventArgs e)
    {
      RaiseButtonClick(WizardButton.Back);
    }

    private void buttonCancel_Click(object sender, System.EventArgs e)
    {
      RaiseButtonClick(WizardButton.Cancel);
    }

    private void buttonFinish_Click(object sender, System.EventArgs e)
    {
      RaiseButtonClick(WizardButton.Finish);
    }

    private void subHeaderRibbonButtonRundDiags_Click(object sender, System.EventArgs e)
    {
      try
      {
        // The program is expected under CommonApplicationData\DormeTo\Licenses. Its log is looked
        // for in the temp folder, which is also its working directory.
        const string licenseDiags = @"LicenseDiags.exe";
        // The result is a path like CommonApplicationData\DormeTo\Licenses\LicenseDiags.exe.
        var pathToLicenseDiags = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), @"DormeTo\Licenses", licenseDiags);
        var tempPath = Path.GetTempPath();
        var logLocation = Path.Combine(tempPath, "LicenseDiags.txt");

        if (!File.Exists(pathToLicenseDiags))
        {
          var diagsNotFound = m_langManager.GetScreenText(Resources.DiagsNotFound);
          // Thrown to reach the catch below, which shows the translated text via ShowMessage.
          throw new FileNotFoundException(string.Format(diagsNotFound, pathToLicenseDiags));
        }
        Cursor = Cursors.WaitCursor;
        using (var proc = new Process())
        {
          proc.StartInfo.CreateNoWindow = true;
          proc.StartInfo.FileName = pathToLicenseDiags;
          proc.StartInfo.UseShellExecute = false;
          proc.StartInfo.WorkingDirectory = tempPath;
          proc.Start();
          // Blocks the UI thread until the diagnostics program exits; the log is read only after
          // that.
          proc.WaitForExit();
          proc.Close();
        }
        Cursor = Cursors.Default;

        if (!File.Exists(logLocation))
        {
          var diagsLogNotFound = string.Format(m_langManager.GetScreenText(Resources.DiagsLogNotFound), logLocation);
          // The program ran but wrote no log where expected, so the user is told via the catch.
          throw new FileNotFoundException(diagsLogNotFound);
        }
        using (var frmLogData = new FormDiagnosticsLogViewer(logLocation))
        {
          // Shown modally; the using block disposes the viewer once it closes.
          frmLogData.ShowDialog(this);
        }
      }
      catch (System.Exception ex)
      {
        ShowMessage(ex.Message);
      }
      finally
      {
        // Also restores the cursor when an exception skipped the reset above.
        Cursor = Cursors.Default;
      }
    }
  }
}

/*
 * Drives a modal license-activation wizard. Start records the application settings, attaches a log
 * appender and shows a FormHost dialog holding seven pages: four status variants, an
 * activation-method choice, manual code entry and a server list. When the host first activates, a
 * background check sorts the license into trial, full, Corportate, expired, none or security
 * failure, and routes the wizard from that result. Page changes run through two stacks of
 * NextBackHistory snapshots: SetNextPage queues the forward target, PerformAction moves between
 * pages, and SetWizardPage derives the Back and Next states from how deep each stack is. Start
 * must run before any check, because it creates licenseDetails and the logger.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Text;
using System.Threading;
using System.ComponentModel;
using System.Windows.Forms;

using log4net;

using DormeTo.Utilities.Language;

using LAC.Properties;
using LAC.UI;
using LAC.UI.Pages;
using LAC.BL;

namespace LAC
{
    /// <summary>
    /// Owns the host form, every page control and the navigation state; Dispose releases the form
    /// and the pages once the dialog shown by Start has closed.
    /// </summary>
    public sealed class LicenseActivationComponent : IDisposable
    {
        #region "Private Data"

        /// <summary>
        /// This field and the settings down to m_Standalone are assigned only in Start; before that
        /// the strings are null, the number zero and the flags false.
        /// </summary>
        private string m_ApplicationName;
        /// <summary>
        /// Passed to WriteLicenseFile during manual activation in place of ApplicationName.
        /// </summary>
        private string m_ApplicationNameForLSERVRC;
        private string m_ApplicationVersion;
        private string m_FeatureCode;
        private string m_LogFile;
        private int m_requiredCapacity;
        private bool m_CapacityLicense;
        private bool m_ProgressSerialNumber;
        /// <summary>
        /// Together with m_CapacityLicense this picks the check path: the standalone path runs when
        /// the license is not a capacity license or this flag is true; otherwise the network path
        /// runs.
        /// </summary>
        private bool m_Standalone;
        /// <summary>
        /// Outcome of the latest check, written by FillLicenseDetails or CheckLicenseDetails;
        /// host_Activated and PerformPostLicenseCheck switch on it to choose the next page.
        /// </summary>
        private LicenseTypeEnum m_LicenseType;
        /// <summary>
        /// Created in Start; the appender is added to its logger there and removed again in
        /// Dispose.
        /// </summary>
        private ILog m_logger;
		private LacXmlAppender m_logAppender;
		
		/// <summary>
		/// Supplies every visible string through GetScreenText, so page text follows the loaded
		/// language.
		/// </summary>
		private readonly LanguageCollection m_langManager = LanguageManagerCollection.GetCreateLanguageManager("LAC");
		private readonly FormHost m_Host;
		
		/// <summary>
		/// Maps each WizardPage value to its control; SetWizardPage switches the host only to pages
		/// registered here.
		/// </summary>
		private readonly Dictionary<WizardPage, IWizardPage> m_pages = new Dictionary<WizardPage, IWizardPage>();
		
		/// <summary>
		/// Four PageStatus instances share one type, and the detail methods fill all four with the
		/// same values, so whichever one is shown is current.
		/// </summary>
		[NonTranslatable]
		private readonly PageStatus m_Status;
		[NonTranslatable]
		private readonly PageStatus m_Activated;
		[NonTranslatable]
		private readonly PageStatus m_Licensed;
		[NonTranslatable]
		private readonly PageStatus m_Continue;
		[NonTranslatable]
		private readonly PageSelectActivationMethod m_SelectActMethod;
		[NonTranslatable]
		private readonly PageManualActivation m_ManualAct;
		[NonTranslatable]
		private readonly PageServerList m_ServerList;
		
		/// <summary>
		/// Pages reachable with Back, newest on top; PerformAction pushes the page being left
		/// whenever it moves forward.
		/// </summary>
		private readonly Stack<NextBackHistory> m_backHistory = new Stack<NextBackHistory>();
		/// <summary>
		/// Pages reachable with Next. SetNextPage replaces the contents with a single target, while
		/// a Back move pushes the page being left so that Next can return to it.
		/// </summary>
		private readonly Stack<NextBackHistory> m_nextHistory = new Stack<NextBackHistory>();

		/// <summary>
		/// Created in Start and replaced by GetResult when an alternate feature code checks as
		/// Full; native calls fill its StringBuilder members in place.
		/// </summary>
		private LicenseStructure licenseDetails;

		/// <summary>
		/// Set only by SetWizardPage; PerformAction compares popped history entries against it so
		/// that a move to the page already shown does nothing.
		/// </summary>
		private WizardPage m_curPage;
		private IWizardPage m_curIPage;

		/// <summary>
		/// Immutable snapshot of a page together with the visible and enabled button masks to
		/// restore when navigation returns to it.
		/// </summary>
		private class NextBackHistory
        {
            #region Variables
            private readonly WizardButtons m_enableButtons;
            private readonly WizardButtons m_visibleButtons;
            private readonly WizardPage m_page;
            #endregion

            #region Constructors
            public NextBackHistory(WizardPage page, WizardButtons visibleButtons, WizardButtons enableButtons)
            {
                this.m_enableButtons = enableButtons;
                this.m_visibleButtons = visibleButtons;
                this.m_page = page;
            }
            #endregion

            #region Properties

            public WizardPage Page
            {
                get { return this.m_page; }
            }

            public WizardButtons VisibleButtons
            {
                get { return this.m_visibleButtons; }
            }

            public WizardButtons EnableButtons
            {
                get { return this.m_enableButtons; }
            }
            #endregion
        }
        #endregion

        #region "Constructor" // --------

        /// <summary>
        /// Loads Language\LAC_Language.xml from the assembly's folder and selects English only if
        /// the load succeeds. It then builds and registers the pages, shows the Status page and
        /// wires the host and page events.
        /// </summary>
        public LicenseActivationComponent()
		{			
			if(this.m_langManager.LoadLanguageFile(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location), "Language", "LAC_Language.xml")).Success)
            {
                this.m_langManager.SetLanguage("English");
            }
			//Start step by initializing all the controls
            this.m_Host = new FormHost();
			
			// Init Pages
            this.m_Status = new PageStatus();
            this.m_Licensed = new PageStatus();
            this.m_Continue = new PageStatus();
            this.m_Activated = new PageStatus();
            this.m_SelectActMethod = new PageSelectActivationMethod();
            this.m_ManualAct = new PageManualActivation();
            this.m_ServerList = new PageServerList();

            // Every page is bound to the host before it is added to m_pages and before
            // SetWizardPage can show it.
            this.m_Status.InitlizePage(m_Host);
            this.m_Licensed.InitlizePage(m_Host);
            this.m_Continue.InitlizePage(m_Host);
            this.m_Activated.InitlizePage(m_Host);
            this.m_SelectActMethod.InitlizePage(m_Host);
            this.m_ManualAct.InitlizePage(m_Host);
            this.m_ServerList.InitlizePage(m_Host);

			// Add to collection
            this.m_pages.Add(WizardPage.Status, m_Status);
            this.m_pages.Add(WizardPage.Activated, m_Activated);
            this.m_pages.Add(WizardPage.Licensed, m_Licensed);
            this.m_pages.Add(WizardPage.ContinueTrial, m_Continue);
            this.m_pages.Add(WizardPage.SelectActivationMethod, m_SelectActMethod);
            this.m_pages.Add(WizardPage.ManualActivation, m_ManualAct);
            this.m_pages.Add(WizardPage.ServerList, m_ServerList);

            // Intially show just the cancel button
            this.m_buttonsVisible = WizardButtons.Cancel | WizardButtons.Next | WizardButtons.Back;
            // Only Cancel starts enabled. SetWizardPage below recomputes the Back and Next bits
            // from the two stacks, and since both are empty those buttons stay disabled.
            this.m_buttonsEnable = WizardButtons.Cancel;
			
			// Set the WizardPage to status
            this.SetWizardPage(WizardPage.Status);
			
			// Activated starts the first license check; ButtonClicked sends clicks on to page
			// validation and navigation.
			m_Host.Activated += new EventHandler(this.host_Activated);
            m_Host.ButtonClicked += new EventHandler<ButtonClickEventArgs>(this.host_ButtonClicked);
			
			m_SelectActMethod.OptionSelected += new EventHandler<OptionEventArgs>(this.m_SelectActMethod_OptionSelected);
			
			m_ManualAct.ActivateLicense += new EventHandler<ActivationEventArgs>(this.m_ManualAct_ActivateLicense);
			
			m_ServerList.RescanServers += new EventHandler(this.m_ServerList_RescanServers);
			m_ServerList.SetServer += new EventHandler<ServerListEventArgs>(this.m_ServerList_SetServer);
		}
		
		/// <summary>
		/// Moves the license to the server picked on the server list page. It deletes the license
		/// from the server using the current details, adds the manually entered activation code to
		/// the chosen server, and on success rechecks the license.
		/// </summary>
		void m_ServerList_SetServer(object sender, ServerListEventArgs e)
		{
			// Starts as an error; the only assignment to false is in the branch where the chosen
			// server already matches the stored server name.
			e.Error = true;
			
			if(e.ServerName != null && e.ServerName.Length > 0)
			{
				// Fixed 1024-character buffer; the delete call writes text into it, and the
				// failure branch below reuses that text.
				StringBuilder additionalCode = new StringBuilder (1024, 1024);
				
				// Any non-zero return is treated as a failed delete; a message is shown and
				// nothing is added to the server.
				int retVal = LAC.BL.NativeMethods.DeleteLicenseFromServer(licenseDetails.FeatureCode, ApplicationVersion, licenseDetails.ActualCapacity, e.ServerName, additionalCode);
                
                if (retVal != 0)
                {
                    this.m_Host.ShowMessage(Resources.FailedToDeleteLicense);
                }
				else if (LAC.BL.NativeMethods.AddLicensetoServer(this.m_ManualAct.ActivationCode, e.ServerName) == 0)
				{
					// When the chosen server differs, the stored name is replaced in place and
					// written through SetServerNameFile, and e.Error stays true. Only a server
					// equal to the stored one, compared without regard to case, clears the error.
					if(!this.licenseDetails.ServerName.ToString().Equals(e.ServerName, StringComparison.OrdinalIgnoreCase))
					{
						licenseDetails.ServerName.Remove(0, licenseDetails.ServerName.Length);
						licenseDetails.ServerName.Append(e.ServerName);
						if (LAC.BL.NativeMethods.SetServerNameFile(e.ServerName) != 0) this.m_Host.ShowMessage(Resources.FailedToWriteLicense);
					}
					else
					{
						e.Error = false;
						
					}
                    if (!e.Error)
                    {
                        // Drops any queued forward page so PerformPostLicenseCheck decides where
                        // Next goes.
                        if (this.m_nextHistory.Count > 0) this.m_nextHistory.Clear();
                        // The recheck runs on a thread-pool thread. Rescan is disabled and only
                        // Cancel is enabled for its duration, then the saved enable mask is
                        // restored before the result page is chosen.
                        ThreadPool.QueueUserWorkItem((obj) =>
                        {
                            var current = this.m_buttonsEnable;
                            this.m_ServerList.EnableRescan(false);
                            this.m_Host.EnableButttons(WizardButtons.Cancel, true);
                            this.CheckLicenseDetails(false);

                            this.m_ServerList.EnableRescan(true);
                            this.m_Host.EnableButttons(current, true);
							
							this.PerformPostLicenseCheck();
                        });
                    }
				}
				else
				{
					// The activation code was not accepted by the chosen server.
					this.m_Host.ShowMessage(Resources.InvalidActivationCode);
					
					// Passes the text the delete call wrote into additionalCode back to
					// AddLicensetoServer for the same server, then returns to the previous page.
					if (LAC.BL.NativeMethods.AddLicensetoServer(additionalCode.ToString(), e.ServerName) != 0) e.Error = true;
					
					this.PerformAction(WizardButton.Back);
				}
			}
		}
		
		/// <summary>
		/// Re-reads the server list on a thread-pool thread, with rescan disabled and only Cancel
		/// enabled until GetServerList returns.
		/// </summary>
		void m_ServerList_RescanServers(object sender, EventArgs e)
		{
			ThreadPool.QueueUserWorkItem((obj) =>
            {
                this.m_ServerList.EnableRescan(false);

                var current = this.m_buttonsEnable;

                this.m_Host.EnableButttons(WizardButtons.Cancel, true);

                // GetServerList returns true when the page reports a selected server; only then
                // are Next and Back enabled together with the mask saved before the scan.
                if (this.GetServerList())
                {
                    this.m_Host.EnableButttons(current | WizardButtons.Next | WizardButtons.Back, true);
                }
                else
                {
                    // Without a selection, Next is removed from the saved mask so the user cannot
                    // move on without choosing a server.
                    this.m_Host.EnableButttons(current & ~WizardButtons.Next, true);
                    if ((this.m_buttonsEnable & WizardButtons.Next) == WizardButtons.Next)
                        this.m_Host.SetFocusOn(WizardButton.Next);
                }
                this.m_ServerList.EnableRescan(true);
            });
		}
		
		/// <summary>
		/// Handles a submitted activation code. On the standalone path it writes a license file and
		/// rechecks; on the network capacity path it defers to the server list page, where
		/// m_ServerList_SetServer installs the code.
		/// </summary>
		void m_ManualAct_ActivateLicense(object sender, ActivationEventArgs e)
		{	
			StringBuilder result = new StringBuilder(512);

            // Same path test as CheckLicenseDetails: not a capacity license, or the standalone
            // flag set.
            if (!m_CapacityLicense || m_Standalone)
            {
                this.m_nextHistory.Clear();
                // WriteLicenseFile puts an explanation into the 512-character result buffer; on a
                // non-zero return that text is shown and the page is flagged with an error.
                if (NativeMethods.WriteLicenseFile(e.ActivationCode, m_ApplicationNameForLSERVRC, 
                    m_ApplicationVersion, licenseDetails.LockCode, result) != 0)
                {
                    this.m_Host.ShowMessage(result.ToString());
                    e.Error = true;
                }
            }
            else
            {
                // Shows the entered code on the server list page; the code itself is read back
                // later from m_ManualAct.ActivationCode.
                this.m_ServerList.Line1 = string.Format("{0} = {1}", this.m_langManager.GetScreenText(Resources.ActivationCode), e.ActivationCode);
                ThreadPool.QueueUserWorkItem((obj) =>
                {
                    // Queues the server list page and moves to it, then limits the enabled buttons
                    // to Cancel until a server is chosen or the scan finishes.
                    this.SetNextPage(WizardPage.ServerList, this.m_buttonsVisible, this.m_buttonsEnable);
                    this.PerformAction(WizardButton.Next);
                    this.SetupButtons(this.m_buttonsVisible, WizardButtons.Cancel);
                });
                // Returns early so that no license check runs until a server has been chosen.
                return;
            }

			// Skipped when WriteLicenseFile failed above; otherwise the recheck and the choice of
			// result page run on a thread-pool thread.
			if(!e.Error)
			{
				ThreadPool.QueueUserWorkItem((obj)=>
				                             {
				                             	this.CheckLicenseDetails(true);
				                             	this.PerformPostLicenseCheck();
				                             });
			}
		}
		
		/// <summary>
		/// Chooses the page to show after an activation attempt from m_LicenseType. The Trial, Full
		/// and Corportate cases, and SecurityException, queue a page and move to it at once.
		/// Expired and None stay on the current page, show an error message and re-enable Next.
		/// </summary>
		private void PerformPostLicenseCheck()
		{
			switch (this.m_LicenseType)
			{
				case LicenseTypeEnum.Trial:
					// For Trial, Back is both visible and enabled on the Activated page, so the
					// user can return and try another code.
					SetNextPage(WizardPage.Activated, WizardButtons.Cancel | WizardButtons.Back | WizardButtons.Finish, WizardButtons.Cancel | WizardButtons.Back | WizardButtons.Finish);
					this.m_Activated.Title = string.Format("{0} {1}", this.ApplicationName, this.m_langManager.GetScreenText(Resources.TrialLicenseActive));
					this.m_Activated.Line1 = this.m_langManager.GetScreenText(Resources.TrialModeDescription);
					this.m_Activated.Line2 = string.Empty;
					this.m_Activated.Line3 = string.Empty;
					this.m_Activated.Footer = this.m_langManager.GetScreenText(Resources.ClickFinishToExit);
					this.PerformAction(WizardButton.Next);
				   break;
				   
				case LicenseTypeEnum.Full:
				case LicenseTypeEnum.Corportate:
					
					// Full and Corportate show Back but leave it disabled, making the successful
					// activation a final state.
					SetNextPage(WizardPage.Activated, WizardButtons.Cancel | WizardButtons.Back | WizardButtons.Finish, WizardButtons.Cancel | WizardButtons.Finish);
					this.m_Activated.Title = string.Format("{0} {1}", this.ApplicationName, this.m_langManager.GetScreenText(Resources.LicenseActivated));
					this.m_Activated.Line1 = this.m_langManager.GetScreenText(Resources.ActivationSuccessful);
					this.m_Activated.Line2 = string.Empty;
					this.m_Activated.Line3 = string.Empty;
					this.m_Activated.Footer = this.m_langManager.GetScreenText(Resources.ClickFinishToExit);
					this.PerformAction(WizardButton.Next);
                    break;

                case LicenseTypeEnum.Expired:
                case LicenseTypeEnum.None:  
                    
				    // No page is queued here; re-enabling Next lets the user submit another code
				    // from the same page.
				    this.m_Host.ShowMessage(Resources.InvalidActivationCode);
				    this.m_Host.EnableButtton(WizardButton.Next, true);
				    break;

                case LicenseTypeEnum.SecurityException:
                    // The Status page is reused to report the breach, with the status panel hidden
                    // and only Cancel and Finish enabled.
                    this.SetupButtons(WizardButtons.Cancel | WizardButtons.Back | WizardButtons.Finish, WizardButtons.Cancel | WizardButtons.Finish);
                    SetNextPage(WizardPage.Status, this.m_buttonsVisible, this.m_buttonsEnable);
                    this.m_Status.ClearDetails();
                    this.m_Status.Title = this.m_langManager.GetScreenText(Resources.SecurityBreachDetected);
                    this.m_Status.Line1 = this.m_langManager.GetScreenText(Resources.SecurityBreachDescription);
                    this.m_Status.StatusPanelVisible = false;
                    this.m_Status.Footer = this.m_langManager.GetScreenText(Resources.ClickFinishToExit);
                    this.PerformAction(WizardButton.Next);
                    break;

			}
		}
        #endregion

        #region "Events" // -------------
		/// <summary>
		/// Ignores clicks until a page is current. For Next, the current page may veto the move by
		/// setting Cancel on the CancelEventArgs; other buttons go straight to PerformAction.
		/// </summary>
		void host_ButtonClicked(object sender, ButtonClickEventArgs e)
        {
            if (this.m_curIPage != null)
            {
                if (e.Button == WizardButton.Next)
                {
                    var VC = new CancelEventArgs(false);
                    this.m_curIPage.ValidatePage(VC);
                    if (VC.Cancel) return;
                }
                this.PerformAction(e.Button);
            }
        }

        /// <summary>
        /// Runs the first license check when the dialog is first activated, then sets up the next
        /// step for the result found.
        /// </summary>
        private void host_Activated(object sender, EventArgs e)
        {
            // Detaches itself first so that later activations of the form, such as refocusing it,
            // do not start another check.
            this.m_Host.Activated -= new EventHandler(host_Activated);
            ThreadPool.QueueUserWorkItem((obj) =>
            {
                CheckLicenseDetails(false);
                switch (this.m_LicenseType)
                {
                    case LicenseTypeEnum.Trial:
                        // Trial is the only result that enables Option3 on the method page, the
                        // choice to continue the trial.
                        this.SetupButtons(WizardButtons.Cancel | WizardButtons.Next | WizardButtons.Back, WizardButtons.Cancel | WizardButtons.Next);
                        SetNextPage(WizardPage.SelectActivationMethod, this.m_buttonsVisible, this.m_buttonsEnable);
                        this.m_SelectActMethod.SetOptionText(ActivationOption.Option1, this.m_langManager.GetScreenText(Resources.OnlineActivation));
                        this.m_SelectActMethod.SetOptionText(ActivationOption.Option2, this.m_langManager.GetScreenText(Resources.ManualActivation));
                        this.m_SelectActMethod.SetOptionEnabled(ActivationOption.Option3, true);
                        this.m_Status.Footer = this.m_langManager.GetScreenText(Resources.ClickNextToContinue);
                        this.m_Host.SetFocusOn(WizardButton.Next);
                        break;

                    case LicenseTypeEnum.Full:
                        this.m_Activated.Title = string.Format("{0} {1}", this.ApplicationName, this.m_langManager.GetScreenText(Resources.LicenseActive));
                        this.m_Activated.Line1 = this.m_langManager.GetScreenText(Resources.LicenseActiveDescription);
                        this.m_Activated.Line2 = string.Empty;
                        this.m_Activated.Line3 = string.Empty;
                        this.m_Activated.Footer = this.m_langManager.GetScreenText(Resources.ClickFinishToExit);
                        // A full license that is not a capacity license goes straight to the
                        // Activated page with Finish focused; a capacity license still offers the
                        // activation methods, for example to move to another server.
                        if (!this.m_CapacityLicense)
                        {
                            this.m_buttonsVisible = WizardButtons.Cancel | WizardButtons.Back | WizardButtons.Finish;
                            this.m_buttonsEnable = WizardButtons.Cancel | WizardButtons.Finish;
                            SetNextPage(WizardPage.Activated, this.m_buttonsVisible, this.m_buttonsEnable);
                            // After the move, the enable mask is set to Cancel and Finish and
                            // applied again, overriding the Back and Next states that
                            // SetWizardPage derived from the stacks.
                            this.PerformAction(WizardButton.Next);
                            this.m_buttonsEnable = WizardButtons.Cancel | WizardButtons.Finish;
                            this.SetupButtons(this.m_buttonsVisible, this.m_buttonsEnable);
                            this.m_Host.SetFocusOn(WizardButton.Finish);
                        }
                        else
                        {
                            this.m_SelectActMethod.SetOptionText(ActivationOption.Option1, this.m_langManager.GetScreenText(Resources.OnlineActivation));
                            this.m_SelectActMethod.SetOptionText(ActivationOption.Option2, this.m_langManager.GetScreenText(Resources.ManualActivation));
                            this.m_SelectActMethod.SetOptionEnabled(ActivationOption.Option3, false);
                            this.m_Status.Footer = this.m_langManager.GetScreenText(Resources.ClickNextToContinue);
                            this.SetupButtons(WizardButtons.Cancel | WizardButtons.Next | WizardButtons.Back, WizardButtons.Cancel | WizardButtons.Next);
                            SetNextPage(WizardPage.SelectActivationMethod, this.m_buttonsVisible, this.m_buttonsEnable);
                            this.m_Host.SetFocusOn(WizardButton.Next);
                        }
                        break;

                    case LicenseTypeEnum.Expired:
                    case LicenseTypeEnum.None:    
                        this.SetupButtons(WizardButtons.Cancel | WizardButtons.Next | WizardButtons.Back, WizardButtons.Cancel | WizardButtons.Next);
                        SetNextPage(WizardPage.SelectActivationMethod, this.m_buttonsVisible, this.m_buttonsEnable);
                        this.m_SelectActMethod.SetOptionText(ActivationOption.Option1, this.m_langManager.GetScreenText(Resources.OnlineActivation));
                        this.m_SelectActMethod.SetOptionText(ActivationOption.Option2, this.m_langManager.GetScreenText(Resources.ManualActivation));
                        this.m_SelectActMethod.SetOptionEnabled(ActivationOption.Option3, false);
                        this.m_Status.Footer = this.m_langManager.GetScreenText(Resources.ClickNextToContinue);
                        this.m_Host.SetFocusOn(WizardButton.Next);
                        break;

                    // The security-failure case queues no page; the Status page already on screen
                    // is rewritten with the breach text, and only Cancel and Finish are enabled.
                    case LicenseTypeEnum.SecurityException:
                        this.m_Status.ClearDetails();
                        this.m_Status.Title = this.m_langManager.GetScreenText(Resources.SecurityBreachDetected);
                        this.m_Status.Line1 = this.m_langManager.GetScreenText(Resources.SecurityBreachDescription);
                        this.m_Status.StatusPanelVisible = false;
                        this.m_Status.Footer = this.m_langManager.GetScreenText(Resources.ClickFinishToExit);
                        this.SetupButtons(WizardButtons.Cancel | WizardButtons.Back | WizardButtons.Finish, WizardButtons.Cancel | WizardButtons.Finish);
                        this.m_Host.SetFocusOn(WizardButton.Finish);
                        break;
                }
            });
            // Limits the enabled buttons to Cancel for the duration of the check; each case above
            // sets the buttons it needs.
            this.SetupButtons(this.m_buttonsVisible, WizardButtons.Cancel);
        }

        /// <summary>
        /// Option2 prepares the manual activation page and Option3 prepares the continue-trial
        /// page. Each queues its page so that the next Next click moves to it.
        /// </summary>
        private void m_SelectActMethod_OptionSelected(object sender, OptionEventArgs e)
        {
            switch (e.Option)
            {
                case ActivationOption.Option1:
                    this.m_Host.ShowMessage("Not Implemented");
                    this.m_nextHistory.Clear();
                    this.SetupButtons(this.m_buttonsVisible, WizardButtons.Cancel | WizardButtons.Back);
                    break;
                case ActivationOption.Option2:
                    // Next must be enabled here so that the page queued by SetNextPage on the
                    // following line can be reached.
                    this.m_buttonsEnable = WizardButtons.Cancel | WizardButtons.Next | WizardButtons.Back;
                    this.SetupButtons(this.m_buttonsVisible, this.m_buttonsEnable);
                    SetNextPage(WizardPage.ManualActivation, this.m_buttonsVisible, this.m_buttonsEnable);
                    this.m_ManualAct.Heading = this.m_langManager.GetScreenText(Resources.PageManualActHeading);
                    this.m_ManualAct.SubHeading = this.m_langManager.GetScreenText(Resources.PageManualActSubHeading);
                    this.m_ManualAct.Line1 = this.m_langManager.GetScreenText(Resources.PageManualActLine1);
                    this.m_ManualAct.Line2 = this.m_langManager.GetScreenText(Resources.PageManualActLine2);
                    this.m_ManualAct.Line3 = this.m_langManager.GetScreenText(Resources.PageManualActLine3);
                    this.m_ManualAct.Line4 = this.m_langManager.GetScreenText(Resources.PageManualActLine4);
                    break;
                case ActivationOption.Option3:
                    // ContinueTrial is queued like the manual page; SetWizardPage swaps Next for
                    // Finish when that page is shown.
                    this.m_buttonsEnable = WizardButtons.Cancel | WizardButtons.Next | WizardButtons.Back;
                    this.SetupButtons(this.m_buttonsVisible, this.m_buttonsEnable);
                    SetNextPage(WizardPage.ContinueTrial, this.m_buttonsVisible, this.m_buttonsEnable);
                    this.m_Continue.Title = string.Format("{0} {1}", this.ApplicationName, this.m_langManager.GetScreenText(Resources.TrialLicenseActive));
                    this.m_Continue.Line1 = this.m_langManager.GetScreenText(Resources.TrialModeDescription);
                    this.m_Continue.Line2 = string.Empty;
                    this.m_Continue.Line3 = string.Empty;
                    this.m_Continue.Footer = this.m_langManager.GetScreenText(Resources.ClickFinishToExit);
                    break;
            }
        }
		
        #endregion

        /// <summary>
        /// Read-only views of the values passed to Start; they hold defaults until Start runs.
        /// </summary>
        public string ApplicationName
        {
            get
            {
                return this.m_ApplicationName;
            }
        }
        public string ApplicationNameForLSERVRC
        {
            get
            {
                return this.m_ApplicationNameForLSERVRC;
            }
        }
        public string ApplicationVersion
        {
            get
            {
                return this.m_ApplicationVersion;
            }
        }
        public string FeatureCode
        {
            get
            {
                return this.m_FeatureCode;
            }
        }
        public string LogFile
        {
        	get
        	{
        		return this.m_LogFile;
        	}
        }
        public int RequiredCapacity
        {
            get
            {
                return m_requiredCapacity;
            }
        }
        public bool IsCapacityLicense
        {
            get
            {
                return m_CapacityLicense;
            }
        }
        public bool IsProgressSerialNumberPresent
        {
            get
            {
                return m_ProgressSerialNumber;
            }
        }

        #region "Public Methods"
        /// <summary>
        /// Returns false without showing anything when a window with the same title already exists,
        /// and brings that window to the front. Otherwise it records the settings, attaches
        /// logging, fills the page text and blocks in ShowDialog until the wizard closes, then
        /// returns true.
        /// </summary>
        [STAThread]
        public bool Start(string applicationName, string applicationVersion, 
			string featureCode, string logFile, int requiredCapacity, 
			bool capacityLicense, bool progressSerialNumber, bool standalone, 
			string applicationNameForLSERVRC)
        {
            this.m_ApplicationName = applicationName;
            this.m_ApplicationNameForLSERVRC = applicationNameForLSERVRC;
            this.m_ApplicationVersion = applicationVersion;
            this.m_FeatureCode = featureCode;
            this.m_LogFile = logFile;
            this.m_requiredCapacity = requiredCapacity;
            this.m_CapacityLicense = capacityLicense;
            this.m_ProgressSerialNumber = progressSerialNumber;
            this.m_Standalone = standalone;

            string formTitle = string.Format("{0} {1}", this.ApplicationName, this.m_langManager.GetScreenText(Resources.ApplicationTitle));

            // The window title is the single-instance key, so a second call for the same
            // application name finds the first dialog.
            IntPtr formHandle = NativeMethods.FindWindow(null, formTitle);
            if (formHandle != IntPtr.Zero)
            {
                NativeMethods.SetForegroundWindow(formHandle);
                return false;
            }

            // The appender writes to LogFile; CheckLicenseDetails flushes it after each check.
            m_logAppender = new LacXmlAppender(this.LogFile, this.ApplicationName);
            m_logger = log4net.LogManager.GetLogger("LAC");
            ((log4net.Repository.Hierarchy.Logger)m_logger.Logger).AddAppender(m_logAppender);

            // Must exist before the dialog is shown, because the Activated handler starts the
            // license check that reads it.
            licenseDetails = new LicenseStructure(featureCode);
            
            #region Initialization

			this.m_Host.Text = formTitle;
            // All four status pages start with the same title and lines; the check and post-check
            // code overwrite them afterwards.
            this.m_Status.Title = this.m_Continue.Title = this.m_Activated.Title = this.m_Licensed.Title = this.ApplicationName + " " + this.m_langManager.GetScreenText(Resources.PageStatusTitle);
            this.m_Status.Line1 = this.m_Continue.Line1 = this.m_Activated.Line1 = this.m_Licensed.Line1 = this.m_langManager.GetScreenText(Resources.PageStatusLine1);
            this.m_Status.Line2 = this.m_Continue.Line2 = this.m_Activated.Line2 = this.m_Licensed.Line2 = this.m_langManager.GetScreenText(Resources.PageStatusLine2);
            this.m_Status.Line3 = this.m_Continue.Line3 = this.m_Activated.Line3 = this.m_Licensed.Line3 = this.m_langManager.GetScreenText(Resources.PageStatusLine3);
            this.m_SelectActMethod.Heading = this.m_langManager.GetScreenText(Resources.PageActMethodHeading);
            this.m_SelectActMethod.SubHeading = this.m_langManager.GetScreenText(Resources.PageActMethodSubHeading);
			this.m_ServerList.Heading = this.m_langManager.GetScreenText(Resources.PageServerListHeading);
			this.m_ServerList.SubHeading = this.m_langManager.GetScreenText(Resources.PageServerListSubHeading);
            #endregion
			
			IWin32Window owner = null;
			
			// The first open modal form becomes the owner, so the wizard centres on it; with no
			// modal form, it centres on the screen.
			foreach(Form form in Application.OpenForms)
			{
				if(form.Modal)
				{
					owner = form;
					break;
				}
			}
			
			if(owner != null)
			{
				this.m_Host.StartPosition = FormStartPosition.CenterParent;
				this.m_Host.ShowDialog(owner);
			}
			else
			{
				this.m_Host.StartPosition = FormStartPosition.CenterScreen;
				this.m_Host.ShowDialog();
			}
			
			// Reached only after ShowDialog returns, that is after the host has been closed.
			return true;
		}
		#endregion
		
        #region "Private Methods"

        /// <summary>
        /// Cancel and Finish close the host. Next and Back pop the matching stack, push the current
        /// page with its button masks onto the other stack, restore the popped masks and show the
        /// page. For example, from Status after SetNextPage(SelectActivationMethod), Next leaves
        /// backHistory = [Status]; Back then pops Status and pushes SelectActivationMethod onto
        /// nextHistory.
        /// </summary>
        private void PerformAction(WizardButton button)
        {
            switch (button)
            {
                case WizardButton.Cancel:
                case WizardButton.Finish:
                    this.m_Host.Close();
                    break;
                case WizardButton.Next:
                    // With nothing queued, Next does nothing, so SetNextPage must run before any
                    // PerformAction(Next) that is meant to move.
                    if (this.m_nextHistory.Count < 1) return;
                    NextBackHistory nhistory = this.m_nextHistory.Pop();
                    // The entry is already popped when the page matches the current one, so such
                    // an entry is consumed without moving.
                    if(nhistory.Page == this.m_curPage) return;
                    this.m_backHistory.Push(new NextBackHistory (this.m_curPage, this.m_buttonsVisible, this.m_buttonsEnable));
                    this.m_buttonsEnable = nhistory.EnableButtons;
                    this.m_buttonsVisible = nhistory.VisibleButtons;
                    this.SetWizardPage(nhistory.Page);
                    break;
                case WizardButton.Back:
                    // Mirror of the Next case: with an empty back stack, Back does nothing.
                    if (this.m_backHistory.Count < 1) return;
                    NextBackHistory bhistory = this.m_backHistory.Pop();
                    if (bhistory.Page == this.m_curPage) return;
                    this.m_nextHistory.Push(new NextBackHistory(this.m_curPage, this.m_buttonsVisible, this.m_buttonsEnable));
                    this.m_buttonsEnable = bhistory.EnableButtons;
                    this.m_buttonsVisible = bhistory.VisibleButtons;
                    this.SetWizardPage(bhistory.Page);
                    break;
            }
        }
		
        /// <summary>
        /// Discards any previously queued forward pages, so only the latest target is reachable
        /// with Next.
        /// </summary>
        private void SetNextPage(WizardPage page, WizardButtons visibleButtons, WizardButtons enableButtons)
        {
            this.m_nextHistory.Clear();
            this.m_nextHistory.Push(new NextBackHistory(page, visibleButtons, enableButtons));
        }

        /// <summary>
        /// Shows a registered page, then sets the Back and Next enable bits to match whether each
        /// stack is empty, and applies both masks to the host.
        /// </summary>
        private void SetWizardPage(WizardPage page)
        {
            // An unregistered value leaves the current page in place, but the button recalculation
            // below still runs.
            if (this.m_pages.ContainsKey(page))
            {
                this.m_Host.SetPage(this.m_pages[page]);
                this.m_curPage = page;
                this.m_curIPage = this.m_pages[page];
            }

            // Stack depth decides the Back and Next bits, whatever mask the caller restored, so an
            // empty stack always disables the matching button.
            if (this.m_backHistory.Count < 1)
                this.m_buttonsEnable &= ~WizardButtons.Back;
            else
                this.m_buttonsEnable |= WizardButtons.Back;

            if (this.m_nextHistory.Count < 1)
                this.m_buttonsEnable &= ~WizardButtons.Next;
            else
                this.m_buttonsEnable |= WizardButtons.Next;

            // The ContinueTrial page ends the wizard: Next is hidden and Finish is shown and
            // enabled.
            if (page == WizardPage.ContinueTrial)
            {
                this.m_buttonsVisible = (this.m_buttonsVisible & ~WizardButtons.Next) | WizardButtons.Finish;
                this.m_buttonsEnable |= WizardButtons.Finish;
            }

            this.SetupButtons(this.m_buttonsVisible, this.m_buttonsEnable);

            this.m_Host.OnSelection();
        }

        /// <summary>
        /// Current visible and enabled button masks; SetupButtons writes both, and SetWizardPage
        /// and several handlers adjust the enable mask directly.
        /// </summary>
        private WizardButtons m_buttonsVisible;
        private WizardButtons m_buttonsEnable;
        /// <summary>
        /// Stores both masks and pushes them to the host, so the fields and the host's buttons
        /// agree after each call.
        /// </summary>
        private void SetupButtons(WizardButtons visible, WizardButtons enable)
        {
            this.m_buttonsVisible = visible;
            this.m_buttonsEnable = enable;
            this.m_Host.SetupButtons(this.m_buttonsVisible);
            this.m_Host.EnableButttons(this.m_buttonsEnable, true);
        }

        /// <summary>
        /// Runs one full license check with the host's wait indicator showing. It fills the status
        /// pages, sets m_LicenseType, logs the findings and flushes the log. activationCodeEntered
        /// is true only after a manual code has been written.
        /// </summary>
        private void CheckLicenseDetails(bool activationCodeEntered)
        {
            this.m_Host.StartWait(this.m_langManager.GetScreenText(Resources.CheckingLicenseDetails));

            // A Corportate result sets the type and the status page first; the standalone or
            // network check below still runs after it.
            if (CheckCorporate(this.m_FeatureCode))
            {
                this.m_LicenseType = LicenseTypeEnum.Corportate;
                this.m_Status.Title = this.m_langManager.GetScreenText(Resources.Success);
                this.m_Host.SetPage(this.m_Status);
                this.SetupButtons(WizardButtons.Cancel | WizardButtons.Back | WizardButtons.Finish, WizardButtons.Finish);
                this.m_Status.LockingCode = licenseDetails.GetFormattedLockCode();
            }
            if (!m_CapacityLicense || m_Standalone)
            {
                GetStandaloneLicenseDetails(activationCodeEntered);
            }
            else
            {
                GetNetworkLicenseDetails();
            }

            // Logged values are read back from m_Status, so they reflect what the detail methods
            // just displayed.
            this.m_logger.Info("Feature Code = " + this.m_FeatureCode);
            this.m_logger.Info("Locking Code = " + licenseDetails.GetFormattedLockCode());
            this.m_logger.Info("License Type = " + this.m_Status.LicenseType);
            this.m_logger.Info("Time Remaining = " + this.m_Status.TimeRemaining);
            this.m_logger.Info("Required Capacity = " + this.m_Status.RequiredCapacity);
            this.m_logger.Info("Actual Capacity = " + this.m_Status.ActualCapacity);
            this.m_logger.Info("License Server = " + this.m_Status.LicenseServer);
            this.m_logger.Info("Other Information = " + this.m_Status.OtherInformation);
			
			m_logAppender.FlushToFile();

            this.m_Host.EndWait();
        }

        /// <summary>
        /// Checks a network capacity license and copies the findings onto the four status pages. It
        /// returns true only for a Full result.
        /// </summary>
        private bool GetNetworkLicenseDetails()
        {
            // Overwritten inside CheckNetworkLicense, which sets it to zero when the first request
            // returns 0; the required capacity shown below is the value left after that call.
            this.licenseDetails.RequiredCapacity = this.m_requiredCapacity;
            LicenseCheckResult result = CheckNetworkLicense(licenseDetails, 
				this.RequiredCapacity);

            // The locking code shown is the feature code followed directly by the formatted lock
            // code, with no separator.
            this.m_Status.LockingCode = this.m_Continue.LockingCode = this.m_Activated.LockingCode 
				= this.m_Licensed.LockingCode = licenseDetails.FeatureCode 
                + licenseDetails.GetFormattedLockCode();
            
            this.m_Status.RequiredCapacity = this.m_Continue.RequiredCapacity 
				= this.m_Activated.RequiredCapacity = this.m_Licensed.RequiredCapacity 
				= Convert.ToString(licenseDetails.RequiredCapacity, CultureInfo.InvariantCulture);

			// Without a known license server the result is forced to None, whatever the native
			// check returned, and the capacity and other information fields are left as they were.
			if (licenseDetails.ServerName.Length == 0)
            {
                result = LicenseCheckResult.None;
                this.m_Status.LicenseServer = this.m_Continue.LicenseServer 
					= this.m_Activated.LicenseServer = this.m_Licensed.LicenseServer 
                    = this.m_langManager.GetScreenText(Resources.NotFound);
            }
            else
            {
                this.m_Status.ActualCapacity = this.m_Continue.ActualCapacity 
					= this.m_Activated.ActualCapacity = this.m_Licensed.ActualCapacity 
                    = Convert.ToString(licenseDetails.ActualCapacity, CultureInfo.InvariantCulture);
				
                this.m_Status.LicenseServer = this.m_Continue.LicenseServer 
					= this.m_Activated.LicenseServer = this.m_Licensed.LicenseServer 
                    = licenseDetails.ServerName.ToString();
					
				this.m_ServerList.Line2 = string.Format("{0} - {1}"
                                                , m_langManager.GetScreenText(Resources.CurrentLicenseServerIs)
                                                , licenseDetails.ServerName);
				
                this.m_Status.OtherInformation = this.m_Continue.OtherInformation 
					= this.m_Activated.OtherInformation = this.m_Licensed.OtherInformation 
                    = licenseDetails.ErrorString.ToString();
            }

            // Maps the result, possibly forced to None above, onto m_LicenseType and the page
            // texts.
            FillLicenseDetails(result);

            if (result == LicenseCheckResult.Full) return true;

            return false;
        }

		/// <summary>
		/// Asks the native layer for the servers that offer the current feature code and fills the
		/// server list page. It sets the wizard buttons from the outcome and returns whether the
		/// page reports a selected server.
		/// </summary>
		private bool GetServerList()
		{
			// The server text may not exceed 512 characters.
			StringBuilder servers = new StringBuilder(512, 512);
			
			this.m_Host.StartWait(this.m_langManager.GetScreenText(Resources.ObtainingServers));
			this.m_ServerList.EnableRescan(false);
			// A non-zero result counts as no server found: Next is disabled and a message asks the
			// user to check the server.
			int result = LAC.BL.NativeMethods.GetServerList(licenseDetails.FeatureCode, 
				null, servers);
			this.m_Host.EndWait();
			
			this.m_buttonsVisible = WizardButtons.Cancel | WizardButtons.Next | WizardButtons.Back;
			
			bool selected = false;
			
			if(result == 0)
			{
				this.m_buttonsEnable = WizardButtons.Cancel | WizardButtons.Next | WizardButtons.Back;
				// The stored server name is passed so that AddServers can preselect it; its return
				// value becomes this method's result.
				selected = this.m_ServerList.AddServers(servers.ToString(), this.licenseDetails.ServerName.ToString());
			}
			else
			{
				this.m_buttonsEnable = WizardButtons.Cancel | WizardButtons.Back;
				this.m_Host.ShowMessage(Resources.NoServerFound, "\n" + this.m_langManager.GetScreenText(Resources.CheckServer));
			}
				
			this.SetupButtons(this.m_buttonsVisible, this.m_buttonsEnable);
			if((this.m_buttonsEnable & WizardButtons.Next) == WizardButtons.Next)
                this.m_Host.SetFocusOn(WizardButton.Next);
			
			this.m_ServerList.EnableRescan(true);
			
			// False when the lookup failed or the page selected no server.
			return selected;
		}

        /// <summary>
        /// Translates a check result into m_LicenseType, the license-type and time-remaining texts
        /// on the four status pages, and the Option3 label. Only Trial shows a real day count: with
        /// TimeLeft 12, Option3 reads the trial text, "you have", 12 and "days remaining", joined
        /// by spaces.
        /// </summary>
        private void FillLicenseDetails(LicenseCheckResult result)
        {
            switch (result)
            {
                case LicenseCheckResult.Full:
                    this.m_LicenseType = LicenseTypeEnum.Full;
                    this.m_Status.LicenseType = this.m_Licensed.LicenseType 
						= this.m_Continue.LicenseType = this.m_Activated.LicenseType 
                        = this.m_langManager.GetScreenText(Resources.Full);
						
                    this.m_Status.TimeRemaining = this.m_Licensed.TimeRemaining 
						= this.m_Continue.TimeRemaining = this.m_Activated.TimeRemaining 
                        = this.m_langManager.GetScreenText(Resources.NoRestrictions);
						
					// A full license shows a fixed 0 in the continue-trial label.
					this.m_SelectActMethod.SetOptionText(ActivationOption.Option3
						, this.m_langManager.GetScreenText(Resources.ContiniueTrialPeriod) + " "
						+ this.m_langManager.GetScreenText(Resources.YouHave) + " " 
						+ "0" + " "
						+ this.m_langManager.GetScreenText(Resources.DaysRemaining));
                    break;
                case LicenseCheckResult.Trial:
                    this.m_LicenseType = LicenseTypeEnum.Trial;
                    this.m_Status.LicenseType = this.m_Licensed.LicenseType 
						= this.m_Continue.LicenseType = this.m_Activated.LicenseType 
                        = this.m_langManager.GetScreenText(Resources.Trial);
                    
					// TimeLeft is already in days here, because both check methods pass it through
					// ConvertTime.
					this.m_Status.TimeRemaining = this.m_Licensed.TimeRemaining 
						= this.m_Continue.TimeRemaining = this.m_Activated.TimeRemaining 
                        = this.licenseDetails.TimeLeft + " " + this.m_langManager.GetScreenText(Resources.Days);
						
					this.m_SelectActMethod.SetOptionText(ActivationOption.Option3
						, string.Format("{0} {1} {2} {3}", this.m_langManager.GetScreenText(Resources.ContiniueTrialPeriod)
						, this.m_langManager.GetScreenText(Resources.YouHave), this.licenseDetails.TimeLeft 
                        , this.m_langManager.GetScreenText(Resources.DaysRemaining)));
                    break;
                case LicenseCheckResult.Expired:
                    this.m_LicenseType = LicenseTypeEnum.Expired;
                    this.m_Status.LicenseType = this.m_Licensed.LicenseType 
						= this.m_Continue.LicenseType  = this.m_Activated.LicenseType 
                        = this.m_langManager.GetScreenText(Resources.Expired);
						
					this.m_Status.TimeRemaining = this.m_Licensed.TimeRemaining 
						= this.m_Continue.TimeRemaining = this.m_Activated.TimeRemaining 
                        = "0 " + this.m_langManager.GetScreenText(Resources.Days);
						
					this.m_SelectActMethod.SetOptionText(ActivationOption.Option3
						, this.m_langManager.GetScreenText(Resources.ContiniueTrialPeriod) + " "
						+ this.m_langManager.GetScreenText(Resources.YouHave) + " " 
						+ "0" + " "
						+ this.m_langManager.GetScreenText(Resources.DaysRemaining));
                    break;
                case LicenseCheckResult.SecurityCheckFailure:
                    this.m_LicenseType = LicenseTypeEnum.SecurityException;
                    this.m_Status.LicenseType = this.m_Licensed.LicenseType 
						= this.m_Continue.LicenseType = this.m_Activated.LicenseType 
                        = this.m_langManager.GetScreenText(Resources.Invalid);
						
					this.m_Status.TimeRemaining = this.m_Licensed.TimeRemaining 
						= this.m_Continue.TimeRemaining = this.m_Activated.TimeRemaining 
                        = "0 " + this.m_langManager.GetScreenText(Resources.Days);
						
					this.m_SelectActMethod.SetOptionText(ActivationOption.Option3
						, this.m_langManager.GetScreenText(Resources.ContiniueTrialPeriod) + " "
						+ this.m_langManager.GetScreenText(Resources.YouHave) + " " 
						+ "0" + " "
						+ this.m_langManager.GetScreenText(Resources.DaysRemaining));
                    break;
                case LicenseCheckResult.None:
                    this.m_LicenseType = LicenseTypeEnum.None;
                    this.m_Status.LicenseType = this.m_Licensed.LicenseType 
						= this.m_Continue.LicenseType = this.m_Activated.LicenseType 
                        = this.m_langManager.GetScreenText(Resources.None);
						
					this.m_Status.TimeRemaining = this.m_Licensed.TimeRemaining 
						= this.m_Continue.TimeRemaining = this.m_Activated.TimeRemaining 
                        = "0 " + this.m_langManager.GetScreenText(Resources.Days);
						
					this.m_SelectActMethod.SetOptionText(ActivationOption.Option3
						, this.m_langManager.GetScreenText(Resources.ContiniueTrialPeriod) + " "
						+ this.m_langManager.GetScreenText(Resources.YouHave) + " "
						+ "0" + " "
						+ this.m_langManager.GetScreenText(Resources.DaysRemaining));
                    break;
            }
        }
        /// <summary>
        /// Checks the local license, retrying with an alternate feature code after a manual
        /// activation, and copies the findings onto the status pages. Required capacity and license
        /// server are shown as "-" because no server is involved.
        /// </summary>
        private bool GetStandaloneLicenseDetails(bool activationCodeEntered)
        {
            LicenseCheckResult result = CheckStandalone(licenseDetails, this.m_CapacityLicense);
            if (activationCodeEntered)
            {
                // After a code is entered, feature code "41" falls back to "46" when it is not
                // Full, while "46" always tries "41". GetResult keeps whichever structure checks
                // as Full.
                if (this.m_FeatureCode == "41" && result != LicenseCheckResult.Full)
                {
                    result = GetResult("46");
                }
                else if (this.m_FeatureCode == "46")
                {
                    result = GetResult("41");
                }
            }
			
            // Uses licenseDetails after any replacement by GetResult, so the feature code shown
            // can be the alternate one.
            this.m_Status.LockingCode = this.m_Licensed.LockingCode = this.m_Continue.LockingCode 
				= this.m_Activated.LockingCode = licenseDetails.FeatureCode 
                + licenseDetails.GetFormattedLockCode();
				
            this.m_Status.ActualCapacity = this.m_Licensed.ActualCapacity 
				= this.m_Continue.ActualCapacity = this.m_Activated.ActualCapacity 
                = licenseDetails.ActualCapacity.ToString();
				
            this.m_Status.RequiredCapacity = this.m_Licensed.RequiredCapacity 
				= this.m_Continue.RequiredCapacity = this.m_Activated.RequiredCapacity = "-";
				
            this.m_Status.LicenseServer = this.m_Licensed.LicenseServer 
				= this.m_Continue.LicenseServer = this.m_Activated.LicenseServer = "-";
				
            this.m_Status.OtherInformation = this.m_Licensed.OtherInformation 
				= this.m_Continue.OtherInformation = this.m_Activated.OtherInformation 
                = licenseDetails.ErrorString.ToString();

            FillLicenseDetails(result);

            if (result == LicenseCheckResult.Full) return true;

            return false;
        }

        /// <summary>
        /// Checks the alternate feature code in a new structure. If it is Full, that structure
        /// replaces licenseDetails; otherwise the original structure is checked again and its
        /// result is returned.
        /// </summary>
        private LicenseCheckResult GetResult(string overridingFeatureCode)
        {
            LicenseCheckResult result;

            LicenseStructure licenseDetails2 = new LicenseStructure(overridingFeatureCode);
            result = CheckStandalone(licenseDetails2, this.m_CapacityLicense);
            // The original structure is checked again rather than reusing the earlier result, so
            // its challenge, response and time fields are refreshed.
            if (result != LicenseCheckResult.Full) result = CheckStandalone(licenseDetails, this.m_CapacityLicense);
            else licenseDetails  = licenseDetails2;
            return result;
        }

        /// <summary>
        /// Asks for a capacity license using the required capacity; if that call returns 0, it asks
        /// again with capacity zero. Each request is followed by ReleaseLicense. It then reads the
        /// locking code and the stored server name, converts the time left to days, and classifies
        /// the result.
        /// </summary>
        private static LicenseCheckResult CheckNetworkLicense(LicenseStructure LicenseDetails, int requiredCapacity)
        {
            // The challenge ranges from 0 to 111 and indexes General.SOFTWARE_KEY below, so that
            // table must have at least 112 entries.
            LicenseDetails.Challenge = new Random().Next(0, 112);
            LicenseDetails.RequiredCapacity = requiredCapacity;
            string serverName = string.Empty;

            // The native call fills Response, LicenseType, TimeLeft and ActualCapacity by
            // reference, and writes LockCode and ErrorString into their builders.
            int result = NativeMethods.GetCapacityLicense(LicenseDetails.FeatureCode
                , serverName, LicenseDetails.Challenge, LicenseDetails.RequiredCapacity
                , ref LicenseDetails.Response, ref LicenseDetails.LicenseType
                , ref LicenseDetails.TimeLeft, LicenseDetails.LockCode
                , LicenseDetails.ErrorString, ref LicenseDetails.ActualCapacity);
            int releaseresult = NativeMethods.ReleaseLicense();

            // Setting RequiredCapacity to zero also changes the value that
            // GetNetworkLicenseDetails displays afterwards.
            if (result == 0)
            {
                LicenseDetails.RequiredCapacity = 0;
                serverName = string.Empty;

                result = NativeMethods.GetCapacityLicense(LicenseDetails.FeatureCode
                    , serverName, LicenseDetails.Challenge, LicenseDetails.RequiredCapacity
                    , ref LicenseDetails.Response, ref LicenseDetails.LicenseType
                    , ref LicenseDetails.TimeLeft, LicenseDetails.LockCode
                    , LicenseDetails.ErrorString, ref LicenseDetails.ActualCapacity);

                releaseresult = NativeMethods.ReleaseLicense();
                if (releaseresult != 0)
                {
                    serverName = string.Empty;
                }
            }

            // When the locking code cannot be read, the builder is emptied so that no partial text
            // is shown.
            int lockResult = NativeMethods.GetLockingCode(LicenseDetails.LockCode);
            if (lockResult != 0)
            {
                LicenseDetails.LockCode.Remove(0, LicenseDetails.LockCode.Length);
            }

            GetServerName(LicenseDetails);

            // Converted in place, so calling this twice on the same structure would divide an
            // already converted value again.
            LicenseDetails.TimeLeft = ConvertTime(LicenseDetails.TimeLeft);

            // The response check comes first: a mismatch returns SecurityCheckFailure even when
            // the license call succeeded.
            if (General.SOFTWARE_KEY[LicenseDetails.Challenge] != LicenseDetails.Response)
            {
                return LicenseCheckResult.SecurityCheckFailure;
            }
            else if (result == 1)
            {
                // Only a native result of 1 counts as licensed; LicenseType 0 means Full and any
                // other value means Trial. Every other result is None, so Expired never comes from
                // this method.
                if (LicenseDetails.LicenseType == 0) return LicenseCheckResult.Full;
                else return LicenseCheckResult.Trial;
            }

            return LicenseCheckResult.None;
        }

        /// <summary>
        /// Treats the input as seconds and rounds to whole days with .NET's default banker's
        /// rounding: 1,296,000 gives 15, and 216,000 (2.5 days) gives 2.
        /// </summary>
        private static int ConvertTime(int TimeToConvert)
        {
            return (int)Math.Round(TimeToConvert / (double)(24 * 60 * 60));
        }

        /// <summary>
        /// Any non-zero return from CheckCorporateLicense counts as a Corportate license; the node
        /// lock code and LCode filled by the call are discarded.
        /// </summary>
        private static bool CheckCorporate(string FeatureCode)
        {
            string NodeLockCode = "";
            int LCode = 0;

            if (NativeMethods.CheckCorporateLicense(ref FeatureCode, ref NodeLockCode, ref LCode) == 0)
            {
                return false;
            }

            return true;
        }

        /// <summary>
        /// Fills ServerName from the stored server file; on a non-zero return the builder is
        /// emptied, which GetNetworkLicenseDetails then reads as no server.
        /// </summary>
        private static void GetServerName(LicenseStructure LicenseDetails)
        {
            int NResult = NativeMethods.GetServerNameFromFile(LicenseDetails.FeatureCode, string.Empty, LicenseDetails.ServerName);

            if (NResult != 0)
            {
                LicenseDetails.ServerName.Remove(0, LicenseDetails.ServerName.Length);
            }
        }

        /// <summary>
        /// Checks the local license with the capacity or the non-capacity native call, converts the
        /// time left to days, and classifies the result by the same rules as CheckNetworkLicense.
        /// </summary>
        private static LicenseCheckResult CheckStandalone(LicenseStructure LicenseDetails, bool isCapacity)
        {
            LicenseDetails.Challenge = new Random().Next(0, 112);
            int result;
            // Only the capacity variant reports ActualCapacity; otherwise the structure keeps
            // whatever capacity it already held.
            if (isCapacity)
            {
                result = NativeMethods.CheckSafenetLicenseCapSA(LicenseDetails.FeatureCode, "", 0
                    , LicenseDetails.Challenge, 0, ref LicenseDetails.Response
                    , ref LicenseDetails.LicenseType, ref LicenseDetails.TimeLeft, LicenseDetails.LockCode
                    , LicenseDetails.ErrorString, ref LicenseDetails.ActualCapacity);
            }
            else
            {
                result = NativeMethods.get_licenseinfov8Ext(LicenseDetails.FeatureCode, "", 0
                    , LicenseDetails.Challenge, ref LicenseDetails.Response
                    , ref LicenseDetails.LicenseType, ref LicenseDetails.TimeLeft, LicenseDetails.LockCode
                    , LicenseDetails.ErrorString);
            }
            LicenseDetails.TimeLeft = ConvertTime(LicenseDetails.TimeLeft);

            // As in the network check, a response that does not match SOFTWARE_KEY at the
            // challenge index overrides any license result.
            if (General.SOFTWARE_KEY[LicenseDetails.Challenge] != LicenseDetails.Response)
            {
                return LicenseCheckResult.SecurityCheckFailure;
            }
            else if (result == 1)
            {
                if (LicenseDetails.LicenseType == 0) return LicenseCheckResult.Full;
                else return LicenseCheckResult.Trial;
            }

            return LicenseCheckResult.None;
        }

        /// <summary>
        /// Disposes the host form and each page control, then detaches the log appender that Start
        /// added.
        /// </summary>
        public void Dispose()
        {
            if (!this.m_Host.IsDisposed || this.m_Host.Disposing) this.m_Host.Dispose();
            if (!this.m_ManualAct.IsDisposed || this.m_ManualAct.Disposing) this.m_ManualAct.Dispose();
            if (!this.m_Status.IsDisposed || this.m_Status.Disposing) this.m_Status.Dispose();
            if (!this.m_Licensed.IsDisposed || this.m_Licensed.Disposing) this.m_Licensed.Dispose();
            if (!this.m_Continue.IsDisposed || this.m_Continue.Disposing) this.m_Continue.Dispose();
            if (!this.m_Activated.IsDisposed || this.m_Activated.Disposing) this.m_Activated.Dispose();
            if (!this.m_SelectActMethod.IsDisposed || this.m_SelectActMethod.Disposing) this.m_SelectActMethod.Dispose();
            if (!this.m_ServerList.IsDisposed || this.m_ServerList.Disposing) this.m_ServerList.Dispose();
            // m_logger is null when Start never ran or returned early because a wizard window was
            // already open, and in that case no appender was added.
            if (m_logger != null) ((log4net.Repository.Hierarchy.Logger)m_logger.Logger).RemoveAppender(m_logAppender);
            GC.SuppressFinalize(this);
        }
        #endregion
    }
}

/*
 * Defines what a wizard host offers its pages: a ButtonClicked event, button enabling and focus,
 * messages, page switching and a wait state that carries a message.
 */
using System;

namespace LAC.UI
{
	internal interface IWizardHost
	{
		event EventHandler<ButtonClickEventArgs> ButtonClicked;

		void EnableButttons(WizardButtons buttons, Boolean enable);
		void EnableButtton(WizardButton button, Boolean enable);

		void SetFocusOn(WizardButton button);

		void SetupButtons(WizardButtons buttons);

		void ShowMessage(string message);

		void SetPage(IWizardPage page);

		void StartWait(String message);
		void EndWait();
	}
}

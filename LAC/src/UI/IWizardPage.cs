/*
 * Defines a wizard page that supplies a Control to display and keeps a reference to its host.
 */
using System.ComponentModel;
using System.Windows.Forms;

namespace LAC.UI
{
	internal interface IWizardPage
	{
		/// <summary>
		/// Hidden from the Windows Forms designer's property grid.
		/// </summary>
		[Browsable(false)]
		Control UIControl { get; }

		[Browsable(false)]
		IWizardHost WizardHost { get; set; }


		void InitlizePage(IWizardHost host);

		void ValidatePage(CancelEventArgs e);

		void OnSelection();

		void ClearDetails();
	}
}

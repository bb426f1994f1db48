/*
 * Identifies the wizard's pages; None comes first, so its value is zero.
 */
namespace LAC.BL
{
	internal enum WizardPage
	{
		None,
		Status,
		SelectActivationMethod,
		ManualActivation,
		ServerList,
		ContinueTrial,
		Licensed,
		Activated,
	}
}

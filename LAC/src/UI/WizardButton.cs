/*
 * Single wizard buttons, with values equal to the same-named WizardButtons bits.
 */
namespace LAC.UI
{
	internal enum WizardButton
	{
		None,
		Cancel = 1,
		Next = 2,
		Back = 4,
		Finish = 8
	}
}

/*
 * Names three activation options as plain sequential values 0, 1 and 2.
 */
namespace LAC.UI.Pages
{
	internal enum ActivationOption
	{
		Option1,
		Option2,
		Option3,
	}
}

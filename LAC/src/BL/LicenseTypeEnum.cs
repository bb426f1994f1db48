/*
 * Names license kinds, including expired, trial and a security exception state.
 */
namespace LAC.BL
{
	internal enum LicenseTypeEnum
	{
		Corportate,
		Expired,
		Full,
		None,
		SecurityException,
		Trial,
	}
}

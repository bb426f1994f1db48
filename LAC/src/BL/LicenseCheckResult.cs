/*
 * Lists the outcomes a license check can report, from full to none.
 */
namespace LAC.BL
{
	internal enum LicenseCheckResult
	{
		Full,
		Trial,
		Expired,
		SecurityCheckFailure,
		None,
	}
}

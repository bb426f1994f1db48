/*
 * Marked Flags, so option values can be combined with bitwise operators.
 */
using System;

namespace LAC.UI.Pages
{
	[Flags]
	internal enum ActivationOptions
	{
		None    = 0,
		Option1 = 1,
		Option2 = 2,
		Option3 = 3,
		All     = 4
	}
}

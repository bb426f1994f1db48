/*
 * Button set as flags; Next | Back, for example, gives 2 + 4 = 6.
 */
using System;

namespace LAC.UI
{
	[Flags]
	internal enum WizardButtons
	{
		None,
		Cancel = 1,
		Next = 2,
		Back = 4,
		Finish = 8,
		All = 16
	}
}

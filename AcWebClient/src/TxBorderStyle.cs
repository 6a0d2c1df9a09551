/*
 * Border style choices: bsNone is 0 and bsSingle is 1.
 */
using System;
using System.Runtime.InteropServices;

namespace AcWebClient
{
	[Guid("4DE9CCF5-8BDF-4708-830A-E807463AAA75")]
	public enum TxBorderStyle
	{
		bsNone,
		bsSingle
	}
}

/*
 * Text alignment choices, numbered from taLeftJustify as 0 to taCenter as 2.
 */
using System;
using System.Runtime.InteropServices;

namespace AcWebClient
{
	[Guid("1AC3683A-710C-4C1E-B2E5-E6B3B8B671AC")]
	public enum TxAlignment
	{
		taLeftJustify,
		taRightJustify,
		taCenter
	}
}

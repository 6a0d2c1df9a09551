/*
 * Print scale choices, numbered from poNone as 0 to poPrintToFit as 2.
 */
using System;
using System.Runtime.InteropServices;

namespace AcWebClient
{
	[Guid("5B1593D5-479B-495C-B3AD-6A174E3F4102")]
	public enum TxPrintScale
	{
		poNone,
		poProportional,
		poPrintToFit
	}
}

/*
 * Bevel kind choices, numbered from bkNone as 0 to bkFlat as 3.
 */
using System;
using System.Runtime.InteropServices;

namespace AcWebClient
{
	[Guid("6A0BD730-ADED-4797-99D0-F10CC67A520E")]
	public enum TxBevelKind
	{
		bkNone,
		bkTile,
		bkSoft,
		bkFlat
	}
}

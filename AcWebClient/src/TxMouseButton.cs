/*
 * Mouse button choices, numbered from mbLeft as 0 to mbMiddle as 2.
 */
using System;
using System.Runtime.InteropServices;

namespace AcWebClient
{
	[Guid("7FC534C5-491C-4E9F-8781-0AB0FB22D2B0")]
	public enum TxMouseButton
	{
		mbLeft,
		mbRight,
		mbMiddle
	}
}

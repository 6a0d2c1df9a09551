/*
 * Cell side choices, numbered from bcLeft as 0 to bcBottom as 3.
 */
using System;
using System.Runtime.InteropServices;

namespace AcWebClient
{
	[Guid("55EFFD59-05DA-424A-B368-818073B89758")]
	public enum TxCellSide
	{
		bcLeft,
		bcTop,
		bcRight,
		bcBottom
	}
}

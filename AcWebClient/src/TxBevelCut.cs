/*
 * Bevel cut choices, numbered from bvNone as 0 to bvSpace as 3.
 */
using System;
using System.Runtime.InteropServices;

namespace AcWebClient
{
	[Guid("4678BF95-888E-4DA5-8CD3-F661C196C2BD")]
	public enum TxBevelCut
	{
		bvNone,
		bvLowered,
		bvRaised,
		bvSpace
	}
}

/*
 * Form border style choices, numbered from afbNone as 0 to afbRaised as 3.
 */
using System;
using System.Runtime.InteropServices;

namespace AcWebClient
{
	[Guid("15C2F37A-2E67-4D19-9B58-5E727ACE3746")]
	public enum TxActiveFormBorderStyle
	{
		afbNone,
		afbSingle,
		afbSunken,
		afbRaised
	}
}

/*
 * Drag mode choices: dmManual is 0 and dmAutomatic is 1.
 */
using System;
using System.Runtime.InteropServices;

namespace AcWebClient
{
	[Guid("A7702DEE-2A5B-4ABB-995D-C9D0D93F5167")]
	public enum TxDragMode
	{
		dmManual,
		dmAutomatic
	}
}

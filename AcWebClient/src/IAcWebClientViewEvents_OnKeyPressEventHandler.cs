/*
 * Handler signature for OnKeyPress; a value assigned to Key passes back out.
 */
using System.Runtime.InteropServices;

namespace AcWebClient
{
	[ComVisible(false)]
	public delegate void IAcWebClientViewEvents_OnKeyPressEventHandler([In][Out] ref short Key);
}

/*
 * Handler signature for the OnDeactivate notification; it takes no arguments.
 */
using System.Runtime.InteropServices;

namespace AcWebClient
{
	[ComVisible(false)]
	public delegate void IAcWebClientViewEvents_OnDeactivateEventHandler();
}

/*
 * Handler signature for the OnDestroy notification; it takes no arguments.
 */
using System.Runtime.InteropServices;

namespace AcWebClient
{
	[ComVisible(false)]
	public delegate void IAcWebClientViewEvents_OnDestroyEventHandler();
}

using System.Runtime.InteropServices;

namespace AcWebClient
{
	/// <summary>
	/// The .NET events of the viewer control, one for each method of IAcWebClientViewEvents, each
	/// typed by the delegate in its own file. The runtime reads ComEventInterface to find the provider
	/// that connects a handler to the control.
	/// </summary>
	[ComEventInterface(typeof(IAcWebClientViewEvents), typeof(IAcWebClientViewEvents_EventProvider))]
	[ComVisible(false)]
	public interface IAcWebClientViewEvents_Event
	{
		event IAcWebClientViewEvents_OnActivateEventHandler OnActivate;

		event IAcWebClientViewEvents_OnClickEventHandler OnClick;

		event IAcWebClientViewEvents_OnCreateEventHandler OnCreate;

		event IAcWebClientViewEvents_OnDblClickEventHandler OnDblClick;

		event IAcWebClientViewEvents_OnDestroyEventHandler OnDestroy;

		event IAcWebClientViewEvents_OnDeactivateEventHandler OnDeactivate;

		event IAcWebClientViewEvents_OnKeyPressEventHandler OnKeyPress;

		event IAcWebClientViewEvents_OnPaintEventHandler OnPaint;
	}
}

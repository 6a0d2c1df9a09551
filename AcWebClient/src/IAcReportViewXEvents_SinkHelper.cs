/*
 * Receives the report view control's five events as a COM sink, forwarding each call to the .NET
 * handler stored for that event or returning at once when that handler is null. The provider
 * creates one sink per added handler, sets only the matching delegate and the cookie, and uses the
 * cookie later to unadvise it.
 */
namespace AcWebClient {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The sink that the control calls for IAcReportViewXEvents. Its provider sets the cookie and the
    /// one delegate it is made for; the resize events hand their sizes on by reference both ways.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IAcReportViewXEvents_SinkHelper : IAcReportViewXEvents {
        
        public IAcReportViewXEvents_OnCanResizeEventHandler m_OnCanResizeDelegate;
        
        public IAcReportViewXEvents_OnClickEventHandler m_OnClickDelegate;
        
        public IAcReportViewXEvents_OnConstrainedResizeEventHandler m_OnConstrainedResizeDelegate;
        
        public IAcReportViewXEvents_OnDblClickEventHandler m_OnDblClickDelegate;
        
        public IAcReportViewXEvents_OnResizeEventHandler m_OnResizeDelegate;
        
        /// <summary>
        /// Written by Advise through an out argument and read back at Unadvise; it is 0 until then.
        /// </summary>
        public int m_dwCookie;
        
        public void OnCanResize(ref int NewWidth, ref int NewHeight, ref bool Resize) {
            if ((this.m_OnCanResizeDelegate != null)) {
                // The handler gets NewWidth, NewHeight and Resize by reference, so the values it
                // leaves are what the control reads when the call returns.
                this.m_OnCanResizeDelegate(ref NewWidth, ref NewHeight, ref Resize);
                return;
            }
            return;
        }
        
        public void OnClick() {
            if ((this.m_OnClickDelegate != null)) {
                this.m_OnClickDelegate();
                return;
            }
            return;
        }
        
        public void OnConstrainedResize(ref int MinWidth, ref int MinHeight, ref int MaxWidth, ref int MaxHeight) {
            if ((this.m_OnConstrainedResizeDelegate != null)) {
                this.m_OnConstrainedResizeDelegate(ref MinWidth, ref MinHeight, ref MaxWidth, ref MaxHeight);
                return;
            }
            return;
        }
        
        public void OnDblClick() {
            if ((this.m_OnDblClickDelegate != null)) {
                this.m_OnDblClickDelegate();
                return;
            }
            return;
        }
        
        /// <summary>
        /// A sink holds one handler, so on sinks made for the other four events this call does
        /// nothing.
        /// </summary>
        public void OnResize() {
            if ((this.m_OnResizeDelegate != null)) {
                this.m_OnResizeDelegate();
                return;
            }
            return;
        }
        
        /// <summary>
        /// Internal, so only code in this assembly, such as the provider, can create sinks; every
        /// field starts at 0 or null.
        /// </summary>
        internal IAcReportViewXEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OnCanResizeDelegate = null;
            this.m_OnClickDelegate = null;
            this.m_OnConstrainedResizeDelegate = null;
            this.m_OnDblClickDelegate = null;
            this.m_OnResizeDelegate = null;
        }
    }
}

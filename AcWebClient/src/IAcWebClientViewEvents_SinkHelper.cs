/*
 * Receives the viewer control's event calls through the IAcWebClientViewEvents interface and
 * passes each one to the delegate stored for it. The provider creates one sink per added handler,
 * writes the advise cookie into it and fills one delegate field, so a sink forwards one event and
 * ignores the other seven.
 */
namespace AcWebClient {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The sink that the control calls for IAcWebClientViewEvents. Its provider sets the cookie and
    /// the one delegate it is made for; OnKeyPress hands the key on by reference both ways.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IAcWebClientViewEvents_SinkHelper : IAcWebClientViewEvents {
        
        /// <summary>
        /// Set by the provider's add method after Advise and compared by its remove method. The
        /// field is public so the provider can reach it.
        /// </summary>
        public IAcWebClientViewEvents_OnActivateEventHandler m_OnActivateDelegate;
        
        public IAcWebClientViewEvents_OnClickEventHandler m_OnClickDelegate;
        
        public IAcWebClientViewEvents_OnCreateEventHandler m_OnCreateDelegate;
        
        public IAcWebClientViewEvents_OnDblClickEventHandler m_OnDblClickDelegate;
        
        public IAcWebClientViewEvents_OnDestroyEventHandler m_OnDestroyDelegate;
        
        public IAcWebClientViewEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        
        public IAcWebClientViewEvents_OnKeyPressEventHandler m_OnKeyPressDelegate;
        
        public IAcWebClientViewEvents_OnPaintEventHandler m_OnPaintDelegate;
        
        /// <summary>
        /// Filled by Advise through an out argument and passed back to Unadvise. It is zero until
        /// Advise has run.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Calls the handler when one is set. With no handler the call simply returns.
        /// </summary>
        public void OnActivate() {
            if ((this.m_OnActivateDelegate != null)) {
                this.m_OnActivateDelegate();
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
        
        public void OnCreate() {
            if ((this.m_OnCreateDelegate != null)) {
                this.m_OnCreateDelegate();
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
        
        public void OnDestroy() {
            if ((this.m_OnDestroyDelegate != null)) {
                this.m_OnDestroyDelegate();
                return;
            }
            return;
        }
        
        public void OnDeactivate() {
            if ((this.m_OnDeactivateDelegate != null)) {
                this.m_OnDeactivateDelegate();
                return;
            }
            return;
        }
        
        /// <summary>
        /// Key goes by reference both ways. If the handler assigns it, the control reads the new
        /// value after the call, and with no handler the key comes back unchanged.
        /// </summary>
        public void OnKeyPress(ref short Key) {
            if ((this.m_OnKeyPressDelegate != null)) {
                this.m_OnKeyPressDelegate(ref Key);
                return;
            }
            return;
        }
        
        public void OnPaint() {
            if ((this.m_OnPaintDelegate != null)) {
                this.m_OnPaintDelegate();
                return;
            }
            return;
        }
        
        /// <summary>
        /// Internal, so only this assembly creates sinks. The fields start at zero and null and are
        /// filled by the provider.
        /// </summary>
        internal IAcWebClientViewEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OnActivateDelegate = null;
            this.m_OnClickDelegate = null;
            this.m_OnCreateDelegate = null;
            this.m_OnDblClickDelegate = null;
            this.m_OnDestroyDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnKeyPressDelegate = null;
            this.m_OnPaintDelegate = null;
        }
    }
}

/*
 * Lets .NET code subscribe to the viewer control's COM events. A handler added through any of the
 * eight events is wrapped in a new sink that holds only that delegate. The sink is advised on one
 * connection point, which is looked up lazily from the control's container, and kept in a list
 * shared by all events together with its cookie. Removing a handler finds the first sink whose
 * matching delegate equals it and unadvises that cookie. Once the list's last sink is gone, the
 * connection point is released. Every add, remove and the teardown method lock this object, so
 * they run one at a time.
 */
namespace AcWebClient {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Connects the handlers of IAcWebClientViewEvents_Event to the control, written like the report
    /// engine's IAcRptEngineEvent_EventProvider: each added handler gets its own sink, advised on the
    /// control's IAcWebClientViewEvents connection point, and each remove unadvises that sink alone.
    /// </summary>
    internal sealed class IAcWebClientViewEvents_EventProvider : IAcWebClientViewEvents_Event, IDisposable {
        
        /// <summary>
        /// The control as cast by the constructor. It stays set for the provider's whole life, so
        /// Init can look the connection point up again after the last remove has released it.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Every sink that has been advised and not yet removed, for all eight events in one list.
        /// It is null before the first add and again after the last sink is removed, and Init
        /// recreates it together with the connection point.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null means no subscription is live. The add methods test this field, not the list, to
        /// decide whether Init must run first.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the connection point for IAcWebClientViewEvents by the interface type's GUID
        /// and starts an empty sink list. It runs only from the add methods, under the lock, when
        /// no connection point is held. If FindConnectionPoint fails, the exception leaves the add
        /// method before any sink is made, and both fields stay null.
        /// </summary>
        private void Init() {
            // FindConnectionPoint takes the IID by reference, so the GUID is copied into a local
            // first.
            System.Guid tmpIID = typeof(IAcWebClientViewEvents).GUID;
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out m_ConnectionPoint);
            // A new list is made each time. After a full release the old list was set to null, so
            // nothing carries over.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        // Adds a new event
        public void add_OnActivate(IAcWebClientViewEvents_OnActivateEventHandler handler) {
            // Locks on the provider itself, the same object that the remove methods and Finalize
            // lock, so two threads never change the list and the connection point at once.
            System.Threading.Monitor.Enter(this);
            try {
                // This is the first subscription, or the first after the last one was removed, so
                // the connection point and a fresh list are fetched.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcWebClientViewEvents_SinkHelper tmpSinkHelper = new IAcWebClientViewEvents_SinkHelper();
                // Advise writes the cookie straight into the sink's field, and remove and Finalize
                // later pass that cookie to Unadvise. If Advise throws, the sink never reaches the
                // list and the finally still releases the lock.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                // The sink carries only this delegate. Its other seven fields stay null, so calls
                // the control makes for other events on this sink do nothing.
                tmpSinkHelper.m_OnActivateDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnActivate(IAcWebClientViewEvents_OnActivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // The list is null when no add has run yet or when the last sink was already
                // removed.
                if ((this.m_aEventSinkHelpers != null)) {
                    // The count is taken before RemoveAt, so it tells whether the sink being
                    // removed is the only one left in the list.
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcWebClientViewEvents_SinkHelper tmpSinkHelper = ((IAcWebClientViewEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        // Only sinks made by add_OnActivate have this field set, so sinks for
                        // other events are skipped. Delegate equality compares the delegates'
                        // targets and methods, so a new delegate over the same instance method
                        // still matches.
                        if (((tmpSinkHelper.m_OnActivateDelegate != null) 
                                    && tmpSinkHelper.m_OnActivateDelegate.Equals(handler))) {
                            // The loop is left right after the removal, so the shifted indexes are
                            // never read.
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            // Unadvise uses the cookie that Advise returned for this very sink, so
                            // the other sinks on the connection point stay connected.
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                // Other sinks remain, for this event or any other, so the
                                // connection point is kept. For example, with one OnActivate sink
                                // and one OnPaint sink, tmpCount here is 2.
                                break;
                            }
                            // tmpCount was 1, so the list is now empty. The connection point is
                            // released and both fields are nulled, so the next add runs Init
                            // again.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Explicit implementation: code holding the provider as IAcWebClientViewEvents_Event uses
        /// += and -=, which go to add_OnActivate and remove_OnActivate.
        /// </summary>
        event IAcWebClientViewEvents_OnActivateEventHandler IAcWebClientViewEvents_Event.OnActivate {
            add {
                this.add_OnActivate(value);
            }
            remove {
                this.remove_OnActivate(value);
            }
        }
        
        // Adds a new event
        public void add_OnClick(IAcWebClientViewEvents_OnClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcWebClientViewEvents_SinkHelper tmpSinkHelper = new IAcWebClientViewEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_OnClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnClick(IAcWebClientViewEvents_OnClickEventHandler handler) {
            // Matches only on the OnClick field. For example, with one OnClick sink and nothing
            // else, tmpCount is 1, so after the unadvise the connection point is released and both
            // fields become null.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcWebClientViewEvents_SinkHelper tmpSinkHelper = ((IAcWebClientViewEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_OnClickDelegate != null) 
                                    && tmpSinkHelper.m_OnClickDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Forwards += and -= on OnClick to the public methods above.
        /// </summary>
        event IAcWebClientViewEvents_OnClickEventHandler IAcWebClientViewEvents_Event.OnClick {
            add {
                this.add_OnClick(value);
            }
            remove {
                this.remove_OnClick(value);
            }
        }
        
        // Adds a new event
        public void add_OnCreate(IAcWebClientViewEvents_OnCreateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcWebClientViewEvents_SinkHelper tmpSinkHelper = new IAcWebClientViewEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_OnCreateDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnCreate(IAcWebClientViewEvents_OnCreateEventHandler handler) {
            // Passing null matches nothing, since each candidate's OnCreate field must be non-null
            // before it is compared.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcWebClientViewEvents_SinkHelper tmpSinkHelper = ((IAcWebClientViewEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_OnCreateDelegate != null) 
                                    && tmpSinkHelper.m_OnCreateDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Forwards += and -= on OnCreate to the public methods above.
        /// </summary>
        event IAcWebClientViewEvents_OnCreateEventHandler IAcWebClientViewEvents_Event.OnCreate {
            add {
                this.add_OnCreate(value);
            }
            remove {
                this.remove_OnCreate(value);
            }
        }
        
        // Adds a new event
        public void add_OnDblClick(IAcWebClientViewEvents_OnDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcWebClientViewEvents_SinkHelper tmpSinkHelper = new IAcWebClientViewEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_OnDblClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnDblClick(IAcWebClientViewEvents_OnDblClickEventHandler handler) {
            // Stops at the first OnDblClick match, so of two equal handlers the one added earlier
            // is removed first.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcWebClientViewEvents_SinkHelper tmpSinkHelper = ((IAcWebClientViewEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_OnDblClickDelegate != null) 
                                    && tmpSinkHelper.m_OnDblClickDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Forwards += and -= on OnDblClick to the public methods above.
        /// </summary>
        event IAcWebClientViewEvents_OnDblClickEventHandler IAcWebClientViewEvents_Event.OnDblClick {
            add {
                this.add_OnDblClick(value);
            }
            remove {
                this.remove_OnDblClick(value);
            }
        }
        
        // Adds a new event
        public void add_OnDestroy(IAcWebClientViewEvents_OnDestroyEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcWebClientViewEvents_SinkHelper tmpSinkHelper = new IAcWebClientViewEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_OnDestroyDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnDestroy(IAcWebClientViewEvents_OnDestroyEventHandler handler) {
            // Whether the connection point is released depends on the sinks of all events. With
            // one OnDestroy sink and two OnClick sinks, tmpCount here is 3, so only the OnDestroy
            // sink is unadvised and the connection stays.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcWebClientViewEvents_SinkHelper tmpSinkHelper = ((IAcWebClientViewEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_OnDestroyDelegate != null) 
                                    && tmpSinkHelper.m_OnDestroyDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Forwards += and -= on OnDestroy to the public methods above.
        /// </summary>
        event IAcWebClientViewEvents_OnDestroyEventHandler IAcWebClientViewEvents_Event.OnDestroy {
            add {
                this.add_OnDestroy(value);
            }
            remove {
                this.remove_OnDestroy(value);
            }
        }
        
        // Adds a new event
        public void add_OnDeactivate(IAcWebClientViewEvents_OnDeactivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcWebClientViewEvents_SinkHelper tmpSinkHelper = new IAcWebClientViewEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_OnDeactivateDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnDeactivate(IAcWebClientViewEvents_OnDeactivateEventHandler handler) {
            // Compares only the OnDeactivate field. A matching OnActivate handler of the same
            // method is a different delegate type and is never taken.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcWebClientViewEvents_SinkHelper tmpSinkHelper = ((IAcWebClientViewEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_OnDeactivateDelegate != null) 
                                    && tmpSinkHelper.m_OnDeactivateDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Forwards += and -= on OnDeactivate to the public methods above.
        /// </summary>
        event IAcWebClientViewEvents_OnDeactivateEventHandler IAcWebClientViewEvents_Event.OnDeactivate {
            add {
                this.add_OnDeactivate(value);
            }
            remove {
                this.remove_OnDeactivate(value);
            }
        }
        
        // Adds a new event
        public void add_OnKeyPress(IAcWebClientViewEvents_OnKeyPressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcWebClientViewEvents_SinkHelper tmpSinkHelper = new IAcWebClientViewEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_OnKeyPressDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnKeyPress(IAcWebClientViewEvents_OnKeyPressEventHandler handler) {
            // Removes the first sink whose OnKeyPress delegate equals the handler. If this was the
            // list's last sink, the connection point is released too.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcWebClientViewEvents_SinkHelper tmpSinkHelper = ((IAcWebClientViewEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_OnKeyPressDelegate != null) 
                                    && tmpSinkHelper.m_OnKeyPressDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Forwards += and -= on OnKeyPress to the public methods above.
        /// </summary>
        event IAcWebClientViewEvents_OnKeyPressEventHandler IAcWebClientViewEvents_Event.OnKeyPress {
            add {
                this.add_OnKeyPress(value);
            }
            remove {
                this.remove_OnKeyPress(value);
            }
        }
        
        // Adds a new event
        public void add_OnPaint(IAcWebClientViewEvents_OnPaintEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcWebClientViewEvents_SinkHelper tmpSinkHelper = new IAcWebClientViewEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_OnPaintDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnPaint(IAcWebClientViewEvents_OnPaintEventHandler handler) {
            // Compares only the OnPaint field. When a match is found, the sink is removed from the
            // list before its cookie is unadvised.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcWebClientViewEvents_SinkHelper tmpSinkHelper = ((IAcWebClientViewEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_OnPaintDelegate != null) 
                                    && tmpSinkHelper.m_OnPaintDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Forwards += and -= on OnPaint to the public methods above.
        /// </summary>
        event IAcWebClientViewEvents_OnPaintEventHandler IAcWebClientViewEvents_Event.OnPaint {
            add {
                this.add_OnPaint(value);
            }
            remove {
                this.remove_OnPaint(value);
            }
        }
        
        /// <summary>
        /// Keeps the object as a connection point container and advises nothing yet. The cast
        /// throws InvalidCastException if the object doesn't implement that interface, and no other
        /// COM call is made until the first add.
        /// </summary>
        public IAcWebClientViewEvents_EventProvider(object obj) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(obj));
        }
        
        /// <summary>
        /// Unadvises every sink still listed and releases the connection point, under the same lock
        /// as add and remove. Any exception from Unadvise or from the release is caught and
        /// dropped: a failing unadvise ends the loop and skips the release, but nothing reaches the
        /// caller. With no live subscription the connection point is null and nothing is done.
        /// </summary>
        public void Finalize() {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint != null)) {
                    // A non-null connection point means the list is non-null as well, since Init
                    // sets both and the last remove clears both.
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcWebClientViewEvents_SinkHelper tmpSinkHelper = ((IAcWebClientViewEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                    }
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                }
            }
            catch (System.Exception ) {
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Runs the teardown and then tells the runtime not to finalize this object.
        /// </summary>
        public void Dispose() {
            this.Finalize();
            GC.SuppressFinalize(this);
        }
    }
}

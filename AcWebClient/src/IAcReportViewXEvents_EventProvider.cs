/*
 * Connects .NET handlers for the report view control's five events to one connection point on the
 * control. Each explicit event accessor hands on to an add_ or remove_ method. An add_ looks up
 * the point on first use, advises a sink holding just that handler and lists it. A remove_ finds
 * the first sink whose delegate for that event equals the handler, unadvises it and, if it was the
 * last listed sink, releases the point. All five events share the point and the sink list, so the
 * point stays held while any handler of any event remains.
 */
namespace AcWebClient {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Connects the handlers of IAcReportViewXEvents_Event to the control, written like the report
    /// engine's IAcRptEngineEvent_EventProvider: each added handler gets its own sink, advised on the
    /// control's IAcReportViewXEvents connection point, and each remove unadvises that sink alone.
    /// </summary>
    internal sealed class IAcReportViewXEvents_EventProvider : IAcReportViewXEvents_Event, IDisposable {
        
        /// <summary>
        /// Cast from the control object in the constructor; its only use is Init's
        /// FindConnectionPoint call.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds the sinks of all five events in one list, so its count, not a per-event count,
        /// decides when the connection point is released.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Shared by every event; null before the first add and after the last remove, which is
        /// when an add_ method runs Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        private void Init() {
            // The IID is the GUID the runtime gives IAcReportViewXEvents, the interface the sinks
            // implement.
            System.Guid tmpIID = typeof(IAcReportViewXEvents).GUID;
            // Throws if the control has no connection point for that IID; the exception leaves
            // through the add_ method that called Init, whose finally frees the lock.
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out m_ConnectionPoint);
            // Init runs only while m_ConnectionPoint is null, and then the old list is null too,
            // so no listed sink is lost here.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        // Adds a new event
        public void add_OnCanResize(IAcReportViewXEvents_OnCanResizeEventHandler handler) {
            // The lock is the provider itself, shared with every other add_, remove_ and Finalize
            // here, so changes to the shared list never interleave.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcReportViewXEvents_SinkHelper tmpSinkHelper = new IAcReportViewXEvents_SinkHelper();
                // The control gets the sink before its delegate is set; the sink's methods check
                // for null, so a call in that gap does nothing.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                // Only the OnCanResize field is set; the sink's other four delegates stay null, so
                // the control's other events reach this sink and return at once.
                tmpSinkHelper.m_OnCanResizeDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnCanResize(IAcReportViewXEvents_OnCanResizeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    // tmpCount counts the sinks of all five events, not just the OnCanResize ones.
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcReportViewXEvents_SinkHelper tmpSinkHelper = ((IAcReportViewXEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        // Sinks made for other events have a null OnCanResize delegate and are
                        // skipped; Equals then picks the first sink holding an equal handler.
                        if (((tmpSinkHelper.m_OnCanResizeDelegate != null) 
                                    && tmpSinkHelper.m_OnCanResizeDelegate.Equals(handler))) {
                            // Only one matching sink goes per call, so a handler added twice needs
                            // two removes.
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                // Example: with one OnCanResize and one OnClick handler listed,
                                // tmpCount is 2, so removing OnCanResize breaks here and the point
                                // stays for OnClick.
                                break;
                            }
                            // Reached only when the list held just this sink; releasing the point
                            // and nulling both fields makes the next add_ of any event start over
                            // in Init.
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
        /// The explicit accessors route += and -= on IAcReportViewXEvents_Event.OnCanResize to the
        /// two methods above.
        /// </summary>
        event IAcReportViewXEvents_OnCanResizeEventHandler IAcReportViewXEvents_Event.OnCanResize {
            add {
                this.add_OnCanResize(value);
            }
            remove {
                this.remove_OnCanResize(value);
            }
        }
        
        // Adds a new event
        public void add_OnClick(IAcReportViewXEvents_OnClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcReportViewXEvents_SinkHelper tmpSinkHelper = new IAcReportViewXEvents_SinkHelper();
                // Advise returns a new cookie for each sink, so the same handler added twice is
                // called twice per click, once through each sink.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                // OnClick has no arguments, so the handler receives only the call itself.
                tmpSinkHelper.m_OnClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnClick(IAcReportViewXEvents_OnClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // A remove_OnClick before any add, or after the last sink was removed, finds the
                // list null and returns without touching the connection point.
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcReportViewXEvents_SinkHelper tmpSinkHelper = ((IAcReportViewXEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_OnClickDelegate != null) 
                                    && tmpSinkHelper.m_OnClickDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            // Unadvise uses the cookie saved on the sink by Advise; after it the
                            // control stops calling this sink.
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
        
        event IAcReportViewXEvents_OnClickEventHandler IAcReportViewXEvents_Event.OnClick {
            add {
                this.add_OnClick(value);
            }
            remove {
                this.remove_OnClick(value);
            }
        }
        
        // Adds a new event
        public void add_OnConstrainedResize(IAcReportViewXEvents_OnConstrainedResizeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcReportViewXEvents_SinkHelper tmpSinkHelper = new IAcReportViewXEvents_SinkHelper();
                // The sink passes all four sizes to this handler by reference, so it is through
                // this sink that the handler's changes reach the control.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_OnConstrainedResizeDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnConstrainedResize(IAcReportViewXEvents_OnConstrainedResizeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcReportViewXEvents_SinkHelper tmpSinkHelper = ((IAcReportViewXEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        // A handler that was never added matches nothing; the loop ends at
                        // tmpCount and the list and point are left as they were.
                        if (((tmpSinkHelper.m_OnConstrainedResizeDelegate != null) 
                                    && tmpSinkHelper.m_OnConstrainedResizeDelegate.Equals(handler))) {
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
        
        event IAcReportViewXEvents_OnConstrainedResizeEventHandler IAcReportViewXEvents_Event.OnConstrainedResize {
            add {
                this.add_OnConstrainedResize(value);
            }
            remove {
                this.remove_OnConstrainedResize(value);
            }
        }
        
        // Adds a new event
        public void add_OnDblClick(IAcReportViewXEvents_OnDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcReportViewXEvents_SinkHelper tmpSinkHelper = new IAcReportViewXEvents_SinkHelper();
                // A failing Advise leaves the sink unlisted, and finally still frees the lock.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_OnDblClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnDblClick(IAcReportViewXEvents_OnDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcReportViewXEvents_SinkHelper tmpSinkHelper = ((IAcReportViewXEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_OnDblClickDelegate != null) 
                                    && tmpSinkHelper.m_OnDblClickDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            // After Unadvise, other OnDblClick handlers keep their own sinks and
                            // are still called.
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
        
        event IAcReportViewXEvents_OnDblClickEventHandler IAcReportViewXEvents_Event.OnDblClick {
            add {
                this.add_OnDblClick(value);
            }
            remove {
                this.remove_OnDblClick(value);
            }
        }
        
        // Adds a new event
        public void add_OnResize(IAcReportViewXEvents_OnResizeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcReportViewXEvents_SinkHelper tmpSinkHelper = new IAcReportViewXEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_OnResizeDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnResize(IAcReportViewXEvents_OnResizeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcReportViewXEvents_SinkHelper tmpSinkHelper = ((IAcReportViewXEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_OnResizeDelegate != null) 
                                    && tmpSinkHelper.m_OnResizeDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            // The loop breaks right after this, so RemoveAt shifting later entries
                            // down one place never affects the walk.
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
        
        event IAcReportViewXEvents_OnResizeEventHandler IAcReportViewXEvents_Event.OnResize {
            add {
                this.add_OnResize(value);
            }
            remove {
                this.remove_OnResize(value);
            }
        }
        
        /// <summary>
        /// The connection point is looked up on the first add_, not here; a control that does not
        /// implement IConnectionPointContainer makes this cast throw InvalidCastException.
        /// </summary>
        public IAcReportViewXEvents_EventProvider(object obj) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(obj));
        }
        
        /// <summary>
        /// Unadvises every listed sink of all five events, then releases the point; an exception
        /// from either step is swallowed and the lock is still freed.
        /// </summary>
        public void Finalize() {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint != null)) {
                    // The count is read once and the loop removes nothing, so each index refers to
                    // a listed sink.
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcReportViewXEvents_SinkHelper tmpSinkHelper = ((IAcReportViewXEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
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
        /// Dispose does Finalize's cleanup, then SuppressFinalize tells the garbage collector not
        /// to finalize this object later.
        /// </summary>
        public void Dispose() {
            this.Finalize();
            GC.SuppressFinalize(this);
        }
    }
}

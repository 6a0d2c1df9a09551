/*
 * Connects .NET delegates to the events of a COM object that exposes connection points.
 * IAcRptEngineEvent_EventProvider holds the object as an IConnectionPointContainer and finds the
 * IAcRptEngineEvent connection point on the first subscription. Each add_ call creates one
 * IAcRptEngineEvent_SinkHelper that holds one delegate and advises it on that point; the sink and
 * its cookie are kept in a list shared by all event kinds. When the source raises an event, it
 * calls the sink's method, which forwards the arguments to the delegate if one is set. Each
 * remove_ call unadvises the first sink holding an equal delegate and releases the connection
 * point once no sinks remain.
 */
namespace AcReport {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// FHidden hides the type in an exported type library. ClassInterfaceType.None means COM gets
    /// no generated class interface, so the source reaches a sink only through IAcRptEngineEvent.
    /// The provider makes a new sink for each subscription and fills exactly one delegate field.
    /// All the other fields stay null, so the source's calls for other events on that sink do
    /// nothing.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IAcRptEngineEvent_SinkHelper : IAcRptEngineEvent {
        
        /// <summary>
        /// Target of OnFunction. It is public so the provider can set it after Advise and compare
        /// it in remove_OnFunction. It stays null on sinks made for other events.
        /// </summary>
        public IAcRptEngineEvent_OnFunctionEventHandler m_OnFunctionDelegate;
        
        // Define the delegates
        public IAcRptEngineEvent_OnGetValueEventHandler m_OnGetValueDelegate;
        
        /// <summary>
        /// Each delegate field backs exactly one sink method below. The matching remove_ method in
        /// the provider compares that one field with Equals to decide which sink to unadvise.
        /// </summary>
        public IAcRptEngineEvent_AfterPrintEventHandler m_AfterPrintDelegate;
        
        public IAcRptEngineEvent_BeforePrintEventHandler m_BeforePrintDelegate;
        
        public IAcRptEngineEvent_BeforeDesignEventHandler m_BeforeDesignDelegate;
        
        public IAcRptEngineEvent_AfterDesignEventHandler m_AfterDesignDelegate;
        
        public IAcRptEngineEvent_BeforePrepareEventHandler m_BeforePrepareDelegate;
        
        public IAcRptEngineEvent_AfterPrepareEventHandler m_AfterPrepareDelegate;
        
        public IAcRptEngineEvent_BeforePreviewEventHandler m_BeforePreviewDelegate;
        
        public IAcRptEngineEvent_OnCellModifyEventHandler m_OnCellModifyDelegate;
        
        /// <summary>
        /// The OnGetCellModifyLog and OnMeasureCellModifyLog fields follow the same
        /// one-field-per-event rule as the rest. A sink made by add_OnCellModify leaves both of
        /// them null.
        /// </summary>
        public IAcRptEngineEvent_OnGetCellModifyLogEventHandler m_OnGetCellModifyLogDelegate;
        
        public IAcRptEngineEvent_OnMeasureCellModifyLogEventHandler m_OnMeasureCellModifyLogDelegate;
        
        /// <summary>
        /// Connection cookie that IConnectionPoint.Advise writes through its out argument. The
        /// remove_ methods hand it back to Unadvise to disconnect exactly this sink. It is 0 from
        /// the constructor until Advise returns.
        /// </summary>
        public int m_dwCookie;
        
        // Implements the methods defined on the coclass
        public void OnFunction(AcRptEngine a, string b, object c, object d, object e, ref object f) {
            // With no delegate the call is a no-op and f keeps the value the caller passed in.
            // With a delegate, any value the handler assigns to f goes back to the caller through
            // the ref parameter.
            if ((this.m_OnFunctionDelegate != null)) {
                this.m_OnFunctionDelegate(a, b, c, d, e, ref f);
                return;
            }
            return;
        }
        
        /// <summary>
        /// b is passed by ref, so whatever the handler assigns becomes the value the caller sees
        /// after the call. Without a handler, b comes back unchanged.
        /// </summary>
        public void OnGetValue(string a, ref object b) {
            if ((this.m_OnGetValueDelegate != null)) {
                this.m_OnGetValueDelegate(a, ref b);
                return;
            }
            return;
        }
        
        /// <summary>
        /// AfterPrint and the six single-argument methods after it share one shape. Each passes its
        /// AcRptEngine argument to its own delegate field and ignores the call when that field is
        /// null.
        /// </summary>
        public void AfterPrint(AcRptEngine a) {
            if ((this.m_AfterPrintDelegate != null)) {
                this.m_AfterPrintDelegate(a);
                return;
            }
            return;
        }
        
        public void BeforePrint(AcRptEngine a) {
            if ((this.m_BeforePrintDelegate != null)) {
                this.m_BeforePrintDelegate(a);
                return;
            }
            return;
        }
        
        /// <summary>
        /// BeforeDesign and AfterDesign only ever reach handlers added through add_BeforeDesign and
        /// add_AfterDesign. A sink made for another event has these fields null.
        /// </summary>
        public void BeforeDesign(AcRptEngine a) {
            if ((this.m_BeforeDesignDelegate != null)) {
                this.m_BeforeDesignDelegate(a);
                return;
            }
            return;
        }
        
        public void AfterDesign(AcRptEngine a) {
            if ((this.m_AfterDesignDelegate != null)) {
                this.m_AfterDesignDelegate(a);
                return;
            }
            return;
        }
        
        public void BeforePrepare(AcRptEngine a) {
            if ((this.m_BeforePrepareDelegate != null)) {
                this.m_BeforePrepareDelegate(a);
                return;
            }
            return;
        }
        
        public void AfterPrepare(AcRptEngine a) {
            if ((this.m_AfterPrepareDelegate != null)) {
                this.m_AfterPrepareDelegate(a);
                return;
            }
            return;
        }
        
        /// <summary>
        /// BeforePreview returns nothing and has no ref parameter. A handler gets only the engine
        /// reference it is given.
        /// </summary>
        public void BeforePreview(AcRptEngine a) {
            if ((this.m_BeforePreviewDelegate != null)) {
                this.m_BeforePreviewDelegate(a);
                return;
            }
            return;
        }
        
        /// <summary>
        /// Forwards two ints and two strings unchanged. None of them is ref, so nothing the handler
        /// does to them reaches the caller.
        /// </summary>
        public void OnCellModify(AcRptEngine a, int b, int c, string d, string e) {
            if ((this.m_OnCellModifyDelegate != null)) {
                this.m_OnCellModifyDelegate(a, b, c, d, e);
                return;
            }
            return;
        }
        
        /// <summary>
        /// d is an interface reference that is passed on without inspection or a null check. The
        /// handler works on the same object reference the caller supplied.
        /// </summary>
        public void OnGetCellModifyLog(AcRptEngine a, int b, int c, IAcModifyLogList d) {
            if ((this.m_OnGetCellModifyLogDelegate != null)) {
                this.m_OnGetCellModifyLogDelegate(a, b, c, d);
                return;
            }
            return;
        }
        
        /// <summary>
        /// d is a ref bool. The handler's assignment is returned to the caller, and without a
        /// handler d keeps the value the caller passed in.
        /// </summary>
        public void OnMeasureCellModifyLog(AcRptEngine a, int b, int c, ref bool d) {
            if ((this.m_OnMeasureCellModifyLogDelegate != null)) {
                this.m_OnMeasureCellModifyLogDelegate(a, b, c, ref d);
                return;
            }
            return;
        }
        
        /// <summary>
        /// The internal constructor means only code in this assembly creates sinks. The assignments
        /// leave the cookie at 0 and every delegate null until the provider fills in one field and
        /// advises the sink.
        /// </summary>
        internal IAcRptEngineEvent_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OnFunctionDelegate = null;
            this.m_OnGetValueDelegate = null;
            this.m_AfterPrintDelegate = null;
            this.m_BeforePrintDelegate = null;
            this.m_BeforeDesignDelegate = null;
            this.m_AfterDesignDelegate = null;
            this.m_BeforePrepareDelegate = null;
            this.m_AfterPrepareDelegate = null;
            this.m_BeforePreviewDelegate = null;
            this.m_OnCellModifyDelegate = null;
            this.m_OnGetCellModifyLogDelegate = null;
            this.m_OnMeasureCellModifyLogDelegate = null;
        }
    }
    
    internal sealed partial class IAcRptEngineEvent_EventProvider : IAcRptEngineEvent_Event, IDisposable {
        
        /// <summary>
        /// Source object stored by the constructor. Only Init uses it, to find the connection
        /// point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Sinks currently advised, in the order their add_ calls ran, mixing all event kinds. It
        /// is null before the first add_ and again after the last sink is removed; Init recreates
        /// it.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Single connection point shared by every event kind. Null means not connected: the add_
        /// methods test for it to call Init, and removing the last sink releases it and sets it
        /// back to null.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Finds the connection point by the GUID of the IAcRptEngineEvent interface type. The list
        /// is created only after FindConnectionPoint returns, so if the lookup throws, the calling
        /// add_ fails before Advise and stores nothing. Each call starts with an empty list, and
        /// the add_ methods run it only while m_ConnectionPoint is null.
        /// </summary>
        private void Init() {
            System.Guid tmpIID = typeof(IAcRptEngineEvent).GUID;
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out m_ConnectionPoint);
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        // Adds a new event
        public void add_OnFunction(IAcRptEngineEvent_OnFunctionEventHandler handler) {
            // Locking on the provider makes every add_ and remove_ call on this instance run one
            // at a time. Init, Advise and the list update therefore happen as one step with
            // respect to the other subscription methods.
            System.Threading.Monitor.Enter(this);
            try {
                // Connects lazily, either on the first subscription or on the first one after
                // everything was removed.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcRptEngineEvent_SinkHelper tmpSinkHelper = new IAcRptEngineEvent_SinkHelper();
                // Each subscription gets its own sink and its own Advise, even for the same
                // handler. Adding one handler twice makes the engine call it twice per event.
                // The cookie is kept on the sink because Unadvise needs it. If Advise throws, the
                // sink is never stored in the list, so nothing is left to remove later.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                // The delegate is set only after Advise returns. A call from the source that
                // arrives in between finds the field null and is ignored.
                tmpSinkHelper.m_OnFunctionDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                // Releasing the lock in finally keeps it from staying held when Init or Advise
                // throws.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnFunction(IAcRptEngineEvent_OnFunctionEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // A null list means no sink is advised, either because nothing was added yet or
                // because the last sink was removed. In that case the call does nothing.
                if ((this.m_aEventSinkHelpers != null)) {
                    // tmpCount counts sinks of every event kind, not only OnFunction sinks, and is
                    // read before anything is removed. It therefore decides whether the shared
                    // connection point is still needed.
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEvent_SinkHelper tmpSinkHelper = ((IAcRptEngineEvent_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        // Only sinks whose OnFunction field is set can match. Delegate.Equals
                        // compares target and method, so a new delegate created from the same
                        // instance method matches the stored one.
                        if (((tmpSinkHelper.m_OnFunctionDelegate != null) 
                                    && tmpSinkHelper.m_OnFunctionDelegate.Equals(handler))) {
                            // Only the first match is removed. After two adds of the same handler,
                            // one remove still leaves one sink advised and the handler still
                            // called once per event.
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                // Example: with 3 sinks and a match at index 1, tmpCount is 3, so
                                // the loop stops with 2 sinks left and the point kept. With a
                                // single sink, tmpCount is 1 and the code falls through to the
                                // release.
                                break;
                            }
                            // ReleaseComObject drops this wrapper's reference to the connection
                            // point. Setting both fields to null then makes the next add_ of any
                            // kind run Init again and get a fresh list.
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
        
        // Adds a new event
        public void add_OnGetValue(IAcRptEngineEvent_OnGetValueEventHandler handler) {
            // Follows the same steps as add_OnFunction: lazy Init, a new sink with its own Advise
            // and cookie, then the handler stored in m_OnGetValueDelegate. The sink joins the one
            // list shared with every other event kind.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcRptEngineEvent_SinkHelper tmpSinkHelper = new IAcRptEngineEvent_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_OnGetValueDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnGetValue(IAcRptEngineEvent_OnGetValueEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // Matches on m_OnGetValueDelegate only, so a sink made for OnFunction is skipped
                // even if it holds the same delegate object. The rule for releasing the connection
                // point still counts sinks of all kinds.
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEvent_SinkHelper tmpSinkHelper = ((IAcRptEngineEvent_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_OnGetValueDelegate != null) 
                                    && tmpSinkHelper.m_OnGetValueDelegate.Equals(handler))) {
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
        
        // Adds a new event
        public void add_AfterPrint(IAcRptEngineEvent_AfterPrintEventHandler handler) {
            // A handler added here is reached only through AfterPrint calls on its own sink. The
            // sink's other methods find their fields null and return.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcRptEngineEvent_SinkHelper tmpSinkHelper = new IAcRptEngineEvent_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_AfterPrintDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_AfterPrint(IAcRptEngineEvent_AfterPrintEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // When this removes the only remaining sink, the connection point is released no
                // matter which kinds were subscribed before. A later add_ of any kind reconnects
                // through Init.
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEvent_SinkHelper tmpSinkHelper = ((IAcRptEngineEvent_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_AfterPrintDelegate != null) 
                                    && tmpSinkHelper.m_AfterPrintDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            // Unadvise takes the cookie that this sink's own Advise produced,
                            // which is why every sink stores its own m_dwCookie instead of sharing
                            // one.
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
        
        // Adds a new event
        public void add_BeforePrint(IAcRptEngineEvent_BeforePrintEventHandler handler) {
            // Each add_ pairs with exactly one remove_. A delegate added here is not removed by
            // remove_AfterPrint or any other remove_, because each one checks only its own field.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcRptEngineEvent_SinkHelper tmpSinkHelper = new IAcRptEngineEvent_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_BeforePrintDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_BeforePrint(IAcRptEngineEvent_BeforePrintEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEvent_SinkHelper tmpSinkHelper = ((IAcRptEngineEvent_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_BeforePrintDelegate != null) 
                                    && tmpSinkHelper.m_BeforePrintDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                // Stopping here also matters because RemoveAt shifted later
                                // entries down and tmpCount is now one too high. Going on would
                                // skip the entry that moved into tmpIdx and index past the end.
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
        
        // Adds a new event
        public void add_BeforeDesign(IAcRptEngineEvent_BeforeDesignEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                // The sink is created before Advise so that Advise can write the cookie straight
                // into its m_dwCookie field.
                IAcRptEngineEvent_SinkHelper tmpSinkHelper = new IAcRptEngineEvent_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_BeforeDesignDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_BeforeDesign(IAcRptEngineEvent_BeforeDesignEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // A remove_ with a handler that was never added, or was already removed, walks the
                // whole list and changes nothing.
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEvent_SinkHelper tmpSinkHelper = ((IAcRptEngineEvent_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_BeforeDesignDelegate != null) 
                                    && tmpSinkHelper.m_BeforeDesignDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                break;
                            }
                            // After this release the provider can still take subscriptions;
                            // nothing here marks it as finished.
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
        
        // Adds a new event
        public void add_AfterDesign(IAcRptEngineEvent_AfterDesignEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcRptEngineEvent_SinkHelper tmpSinkHelper = new IAcRptEngineEvent_SinkHelper();
                // If Advise throws, the finally block releases the lock and the exception leaves
                // the method. A connection point that Init just found stays stored with an empty
                // list, and the next add_ reuses it without calling Init.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_AfterDesignDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_AfterDesign(IAcRptEngineEvent_AfterDesignEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEvent_SinkHelper tmpSinkHelper = ((IAcRptEngineEvent_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_AfterDesignDelegate != null) 
                                    && tmpSinkHelper.m_AfterDesignDelegate.Equals(handler))) {
                            // The sink leaves the list before Unadvise is called, and the list
                            // index is not used again afterwards.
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
        
        // Adds a new event
        public void add_BeforePrepare(IAcRptEngineEvent_BeforePrepareEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // m_ConnectionPoint, not the list, decides whether to connect. The two are set
                // together by Init and cleared together on the last removal.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcRptEngineEvent_SinkHelper tmpSinkHelper = new IAcRptEngineEvent_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_BeforePrepareDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_BeforePrepare(IAcRptEngineEvent_BeforePrepareEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEvent_SinkHelper tmpSinkHelper = ((IAcRptEngineEvent_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_BeforePrepareDelegate != null) 
                                    && tmpSinkHelper.m_BeforePrepareDelegate.Equals(handler))) {
                            // Removal works the same way for BeforePrepare: first equal delegate
                            // only, the count includes other kinds, and the point is released at
                            // one sink.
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
        
        // Adds a new event
        public void add_AfterPrepare(IAcRptEngineEvent_AfterPrepareEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcRptEngineEvent_SinkHelper tmpSinkHelper = new IAcRptEngineEvent_SinkHelper();
                // Every subscription costs one Advise call on the source. Ten handlers across any
                // events mean ten connections, each with its own cookie.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_AfterPrepareDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_AfterPrepare(IAcRptEngineEvent_AfterPrepareEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEvent_SinkHelper tmpSinkHelper = ((IAcRptEngineEvent_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_AfterPrepareDelegate != null) 
                                    && tmpSinkHelper.m_AfterPrepareDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                break;
                            }
                            // The released connection point is shared, so this branch runs only
                            // when the list held exactly this one sink before RemoveAt.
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
        
        // Adds a new event
        public void add_BeforePreview(IAcRptEngineEvent_BeforePreviewEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcRptEngineEvent_SinkHelper tmpSinkHelper = new IAcRptEngineEvent_SinkHelper();
                // As with the other kinds, adding the same BeforePreview handler twice creates two
                // sinks. BeforePreview then reaches it twice per call.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_BeforePreviewDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_BeforePreview(IAcRptEngineEvent_BeforePreviewEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEvent_SinkHelper tmpSinkHelper = ((IAcRptEngineEvent_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        // Matches on m_BeforePreviewDelegate alone, using delegate equality rather
                        // than sink identity. The caller needs only an equal delegate, not the
                        // original instance.
                        if (((tmpSinkHelper.m_BeforePreviewDelegate != null) 
                                    && tmpSinkHelper.m_BeforePreviewDelegate.Equals(handler))) {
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
        
        // Adds a new event
        public void add_OnCellModify(IAcRptEngineEvent_OnCellModifyEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcRptEngineEvent_SinkHelper tmpSinkHelper = new IAcRptEngineEvent_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                // The OnCellModify handler gets the sink's five arguments as they arrive. The sink
                // adds no checks on the ints or strings.
                tmpSinkHelper.m_OnCellModifyDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnCellModify(IAcRptEngineEvent_OnCellModifyEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEvent_SinkHelper tmpSinkHelper = ((IAcRptEngineEvent_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_OnCellModifyDelegate != null) 
                                    && tmpSinkHelper.m_OnCellModifyDelegate.Equals(handler))) {
                            // Removing one OnCellModify subscription leaves the rest of the list
                            // in its original order; RemoveAt only closes the gap.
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
        
        // Adds a new event
        public void add_OnGetCellModifyLog(IAcRptEngineEvent_OnGetCellModifyLogEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcRptEngineEvent_SinkHelper tmpSinkHelper = new IAcRptEngineEvent_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                // The interface argument that OnGetCellModifyLog forwards goes to this handler
                // unchanged; the provider does not touch it.
                tmpSinkHelper.m_OnGetCellModifyLogDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnGetCellModifyLog(IAcRptEngineEvent_OnGetCellModifyLogEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEvent_SinkHelper tmpSinkHelper = ((IAcRptEngineEvent_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        if (((tmpSinkHelper.m_OnGetCellModifyLogDelegate != null) 
                                    && tmpSinkHelper.m_OnGetCellModifyLogDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            // Setting the list to null here, and not only clearing it, is what
                            // makes later remove_ calls return at the null check until an add_
                            // runs Init again.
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
        
        // Adds a new event
        public void add_OnMeasureCellModifyLog(IAcRptEngineEvent_OnMeasureCellModifyLogEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcRptEngineEvent_SinkHelper tmpSinkHelper = new IAcRptEngineEvent_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                // This handler can set the ref bool that OnMeasureCellModifyLog returns to the
                // caller. With several such subscriptions, each sink's handler is called
                // separately, so the value the caller ends up with depends on how the source
                // combines those calls.
                tmpSinkHelper.m_OnMeasureCellModifyLogDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnMeasureCellModifyLog(IAcRptEngineEvent_OnMeasureCellModifyLogEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEvent_SinkHelper tmpSinkHelper = ((IAcRptEngineEvent_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        // Last of the removal methods, and the same as the others apart from the
                        // delegate field it compares.
                        if (((tmpSinkHelper.m_OnMeasureCellModifyLogDelegate != null) 
                                    && tmpSinkHelper.m_OnMeasureCellModifyLogDelegate.Equals(handler))) {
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
        /// Only casts and stores the source; nothing is connected until the first add_. An object
        /// that does not implement IConnectionPointContainer makes the cast throw
        /// InvalidCastException here.
        /// </summary>
        public IAcRptEngineEvent_EventProvider(object obj) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(obj));
        }
        
        /// <summary>
        /// Dispose itself takes no lock, unlike the add_ and remove_ methods.
        /// </summary>
        public void Dispose() {
            // This calls the Finalize in the other part of this class, since C# can't call object's.
            // The GC never runs that method, so SuppressFinalize has nothing to keep from it.
            this.Finalize();
            GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// Sink for the dispatch event interface, built like IAcRptEngineEvent_SinkHelper but with
    /// OnFunction as its only event. Its OnFunction has no AcRptEngine argument, so its delegate
    /// type differs from the other sink's.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IAcRptEngineEventDispatch_SinkHelper : IAcRptEngineEventDispatch {
        
        public IAcRptEngineEventDispatch_OnFunctionEventHandler m_OnFunctionDelegate;
        
        public int m_dwCookie;
        
        // Implements the methods defined on the coclass
        public void OnFunction(string a, object b, object c, object d, ref object e) {
            // Without a delegate the call is ignored and e keeps its incoming value. A handler's
            // assignment to e goes back to the caller through the ref.
            if ((this.m_OnFunctionDelegate != null)) {
                this.m_OnFunctionDelegate(a, b, c, d, ref e);
                return;
            }
            return;
        }
        
        /// <summary>
        /// Starts unadvised, with cookie 0 and no delegate, until the code that advises it fills
        /// both fields.
        /// </summary>
        internal IAcRptEngineEventDispatch_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OnFunctionDelegate = null;
        }
    }
}

/*
 * Declares the COM interop surface through which .NET code hears the report engine's events. It
 * holds the source interfaces the engine calls, one delegate type per event method, the .NET event
 * interfaces that ComEventInterface ties to their providers, and the providers themselves. In the
 * dispatch provider, the first add_ finds the connection point for the source interface, then
 * advises a new sink that carries the handler and lists the sink with its cookie. A remove_
 * unadvises the matching sink, and the last remove_, Finalize or Dispose releases the connection
 * point. Each provider method shown holds the lock on the provider object while it runs.
 */
namespace AcReport {
    using System;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// The engine object as a holder of it sees it. It gives no members of its own here; its
    /// events are reached through IAcRptEngineEvent_Event.
    /// </summary>
    public interface AcRptEngine : IAcRptEngineEvent_Event {
    }
    
    /// <summary>
    /// The engine's source interface. Its GUID is the IID that the provider's Init asks the
    /// connection point container for, and the sink implements its methods in this order.
    /// </summary>
    [ComImport()]
    [Guid("8DA3E9E6-EDDF-4476-B365-37AE086D86B2")]
    public interface IAcRptEngineEvent {
        
        /// <summary>
        /// In a ComImport interface the order of the methods fixes their slots, so reordering or
        /// inserting methods here would make the engine's calls land on the wrong method. The last
        /// parameter f is passed by reference, so the value a handler leaves in f is what the
        /// engine gets back.
        /// </summary>
        void OnFunction(AcRptEngine a, string b, object c, object d, object e, ref object f);
        
        /// <summary>
        /// Like OnFunction, OnGetValue hands its result back through the ref parameter b; a handler
        /// that leaves b untouched returns the value the engine passed in.
        /// </summary>
        void OnGetValue(string a, ref object b);
        
        /// <summary>
        /// AfterPrint and the other one-argument methods below only receive the engine and give
        /// nothing back to it.
        /// </summary>
        void AfterPrint(AcRptEngine a);
        
        void BeforePrint(AcRptEngine a);
        
        void BeforeDesign(AcRptEngine a);
        
        void AfterDesign(AcRptEngine a);
        
        void BeforePrepare(AcRptEngine a);
        
        void AfterPrepare(AcRptEngine a);
        
        void BeforePreview(AcRptEngine a);
        
        /// <summary>
        /// OnCellModify takes its two ints and two strings by value, so a handler cannot change
        /// what the engine sees through them.
        /// </summary>
        void OnCellModify(AcRptEngine a, int b, int c, string d, string e);
        
        /// <summary>
        /// d is typed as IAcModifyLogList, which declares no members, so through this declaration a
        /// handler can pass it on but call nothing on it.
        /// </summary>
        void OnGetCellModifyLog(AcRptEngine a, int b, int c, IAcModifyLogList d);
        
        /// <summary>
        /// d is the only by-reference bool among these methods; the value a handler leaves in it
        /// goes back to the engine.
        /// </summary>
        void OnMeasureCellModifyLog(AcRptEngine a, int b, int c, ref bool d);
    }
    
    /// <summary>
    /// The modify log list handed to OnGetCellModifyLog. No member of it is used here.
    /// </summary>
    public interface IAcModifyLogList {
    }
    
    /// <summary>
    /// The stream that the viewer's OpenRepFromStream reads a report from. No member of it is
    /// used here.
    /// </summary>
    public interface IAcNetStream {
    }
    
    /// <summary>
    /// ComVisible(false) keeps the delegate types out of what COM sees. Each delegate has the same
    /// parameters as the IAcRptEngineEvent method of the same name, so a handler can be called with
    /// exactly the engine's arguments.
    /// </summary>
    [ComVisible(false)]
    public delegate void IAcRptEngineEvent_OnFunctionEventHandler(AcRptEngine a, string b, object c, object d, object e, ref object f);
    
    /// <summary>
    /// Unlike the other delegates, this one takes no engine argument, matching OnGetValue.
    /// </summary>
    [ComVisible(false)]
    public delegate void IAcRptEngineEvent_OnGetValueEventHandler(string a, ref object b);
    
    [ComVisible(false)]
    public delegate void IAcRptEngineEvent_AfterPrintEventHandler(AcRptEngine a);
    
    [ComVisible(false)]
    public delegate void IAcRptEngineEvent_BeforePrintEventHandler(AcRptEngine a);
    
    [ComVisible(false)]
    public delegate void IAcRptEngineEvent_BeforeDesignEventHandler(AcRptEngine a);
    
    [ComVisible(false)]
    public delegate void IAcRptEngineEvent_AfterDesignEventHandler(AcRptEngine a);
    
    [ComVisible(false)]
    public delegate void IAcRptEngineEvent_BeforePrepareEventHandler(AcRptEngine a);
    
    [ComVisible(false)]
    public delegate void IAcRptEngineEvent_AfterPrepareEventHandler(AcRptEngine a);
    
    [ComVisible(false)]
    public delegate void IAcRptEngineEvent_BeforePreviewEventHandler(AcRptEngine a);
    
    [ComVisible(false)]
    public delegate void IAcRptEngineEvent_OnCellModifyEventHandler(AcRptEngine a, int b, int c, string d, string e);
    
    [ComVisible(false)]
    public delegate void IAcRptEngineEvent_OnGetCellModifyLogEventHandler(AcRptEngine a, int b, int c, IAcModifyLogList d);
    
    /// <summary>
    /// As in the interface method, d goes by reference, so a handler's change to it flows back to
    /// the caller.
    /// </summary>
    [ComVisible(false)]
    public delegate void IAcRptEngineEvent_OnMeasureCellModifyLogEventHandler(AcRptEngine a, int b, int c, ref bool d);
    
    /// <summary>
    /// The .NET events of the engine. The runtime reads ComEventInterface to find the provider
    /// that turns each add and remove into a sink advised on the IAcRptEngineEvent connection point.
    /// </summary>
    [ComEventInterface(typeof(IAcRptEngineEvent), typeof(IAcRptEngineEvent_EventProvider))]
    [ComVisible(false)]
    public interface IAcRptEngineEvent_Event {
        
        /// <summary>
        /// Adding a handler to any of these events on an engine object is routed by the runtime to
        /// the provider type named in ComEventInterface above.
        /// </summary>
        event IAcRptEngineEvent_OnFunctionEventHandler OnFunction;
        
        event IAcRptEngineEvent_OnGetValueEventHandler OnGetValue;
        
        event IAcRptEngineEvent_AfterPrintEventHandler AfterPrint;
        
        event IAcRptEngineEvent_BeforePrintEventHandler BeforePrint;
        
        event IAcRptEngineEvent_BeforeDesignEventHandler BeforeDesign;
        
        event IAcRptEngineEvent_AfterDesignEventHandler AfterDesign;
        
        event IAcRptEngineEvent_BeforePrepareEventHandler BeforePrepare;
        
        event IAcRptEngineEvent_AfterPrepareEventHandler AfterPrepare;
        
        event IAcRptEngineEvent_BeforePreviewEventHandler BeforePreview;
        
        event IAcRptEngineEvent_OnCellModifyEventHandler OnCellModify;
        
        event IAcRptEngineEvent_OnGetCellModifyLogEventHandler OnGetCellModifyLog;
        
        event IAcRptEngineEvent_OnMeasureCellModifyLogEventHandler OnMeasureCellModifyLog;
    }
    
    /// <summary>
    /// The events are implemented explicitly, each one handing on to its add_ and remove_ method;
    /// implicit events would clash with those method names.
    /// </summary>
    internal sealed partial class IAcRptEngineEvent_EventProvider {
        
        event IAcRptEngineEvent_OnFunctionEventHandler IAcRptEngineEvent_Event.OnFunction {
            add {
                // value is the handler given to += on the event, passed on unchanged; the event
                // accessor keeps no state of its own.
                this.add_OnFunction(value);
            }
            remove {
                this.remove_OnFunction(value);
            }
        }
        
        event IAcRptEngineEvent_OnGetValueEventHandler IAcRptEngineEvent_Event.OnGetValue {
            add {
                this.add_OnGetValue(value);
            }
            remove {
                this.remove_OnGetValue(value);
            }
        }
        
        event IAcRptEngineEvent_AfterPrintEventHandler IAcRptEngineEvent_Event.AfterPrint {
            add {
                this.add_AfterPrint(value);
            }
            remove {
                this.remove_AfterPrint(value);
            }
        }
        
        event IAcRptEngineEvent_BeforePrintEventHandler IAcRptEngineEvent_Event.BeforePrint {
            add {
                this.add_BeforePrint(value);
            }
            remove {
                this.remove_BeforePrint(value);
            }
        }
        
        event IAcRptEngineEvent_BeforeDesignEventHandler IAcRptEngineEvent_Event.BeforeDesign {
            add {
                this.add_BeforeDesign(value);
            }
            remove {
                this.remove_BeforeDesign(value);
            }
        }
        
        event IAcRptEngineEvent_AfterDesignEventHandler IAcRptEngineEvent_Event.AfterDesign {
            add {
                this.add_AfterDesign(value);
            }
            remove {
                this.remove_AfterDesign(value);
            }
        }
        
        event IAcRptEngineEvent_BeforePrepareEventHandler IAcRptEngineEvent_Event.BeforePrepare {
            add {
                this.add_BeforePrepare(value);
            }
            remove {
                this.remove_BeforePrepare(value);
            }
        }
        
        event IAcRptEngineEvent_AfterPrepareEventHandler IAcRptEngineEvent_Event.AfterPrepare {
            add {
                this.add_AfterPrepare(value);
            }
            remove {
                this.remove_AfterPrepare(value);
            }
        }
        
        event IAcRptEngineEvent_BeforePreviewEventHandler IAcRptEngineEvent_Event.BeforePreview {
            add {
                this.add_BeforePreview(value);
            }
            remove {
                this.remove_BeforePreview(value);
            }
        }
        
        event IAcRptEngineEvent_OnCellModifyEventHandler IAcRptEngineEvent_Event.OnCellModify {
            add {
                this.add_OnCellModify(value);
            }
            remove {
                this.remove_OnCellModify(value);
            }
        }
        
        event IAcRptEngineEvent_OnGetCellModifyLogEventHandler IAcRptEngineEvent_Event.OnGetCellModifyLog {
            add {
                this.add_OnGetCellModifyLog(value);
            }
            remove {
                this.remove_OnGetCellModifyLog(value);
            }
        }
        
        event IAcRptEngineEvent_OnMeasureCellModifyLogEventHandler IAcRptEngineEvent_Event.OnMeasureCellModifyLog {
            add {
                this.add_OnMeasureCellModifyLog(value);
            }
            remove {
                this.remove_OnMeasureCellModifyLog(value);
            }
        }
        
        /// <summary>
        /// Unadvises every sink still listed and releases the connection point. A failure is
        /// swallowed, since Dispose may come at any time, even when the engine is gone.
        /// </summary>
        public void Finalize() {
            // Locking the provider keeps an add or remove on another thread from changing the sink
            // list while it is walked.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint != null)) {
                    // The count is read once, and the loop removes nothing, so every index stays
                    // valid.
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEvent_SinkHelper tmpSinkHelper = ((IAcRptEngineEvent_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        // Each sink was advised with its own cookie, so one Unadvise per listed
                        // sink undoes each Advise still listed.
                        this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                    }
                    // The wrapper's reference to the connection point is dropped only after all
                    // Unadvise calls, because they go through it.
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                }
            }
            catch (System.Exception ) {
            }
            finally {
                // Exit is in finally, so the lock is freed on every path, including when an
                // exception was swallowed.
                System.Threading.Monitor.Exit(this);
            }
        }
    }
    
    /// <summary>
    /// The dispatch event interface. The code gives no IID for it, so its provider asks the
    /// engine for the GUID that the runtime gives this type.
    /// </summary>
    public interface IAcRptEngineEventDispatch {
        
        /// <summary>
        /// This OnFunction has no engine argument and one object fewer than the IAcRptEngineEvent
        /// method of that name; its last parameter e is by reference.
        /// </summary>
        void OnFunction(string a, object b, object c, object d, ref object e);
    }
    
    [ComVisible(false)]
    public delegate void IAcRptEngineEventDispatch_OnFunctionEventHandler(string a, object b, object c, object d, ref object e);
    
    /// <summary>
    /// ComEventInterface links this event interface to its source interface and to the provider
    /// that advises sinks for it.
    /// </summary>
    [ComEventInterface(typeof(IAcRptEngineEventDispatch), typeof(IAcRptEngineEventDispatch_EventProvider))]
    [ComVisible(false)]
    public interface IAcRptEngineEventDispatch_Event {
        
        event IAcRptEngineEventDispatch_OnFunctionEventHandler OnFunction;
    }
    
    /// <summary>
    /// Owner of the dispatch sinks, written like IAcRptEngineEvent_EventProvider: one sink and
    /// one Advise per added handler, the cookie kept on the sink for its Unadvise.
    /// </summary>
    internal sealed class IAcRptEngineEventDispatch_EventProvider : IAcRptEngineEventDispatch_Event, IDisposable {
        
        /// <summary>
        /// Set once by the constructor from the engine object and used only by Init to look up the
        /// connection point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// One sink per added handler, in the order added; null until the first add and again after
        /// the last remove.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null means no sink is advised: add_OnFunction calls Init when it sees null, and the last
        /// remove sets it back to null.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        private void Init() {
            System.Guid tmpIID = typeof(IAcRptEngineEventDispatch).GUID;
            // FindConnectionPoint throws if the engine has no connection point for this IID; the
            // exception reaches the add_ caller and the list below is not created.
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out m_ConnectionPoint);
            // The list is created only after the connection point was found, so a non-null point
            // comes with a list.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        // Adds a new event
        public void add_OnFunction(IAcRptEngineEventDispatch_OnFunctionEventHandler handler) {
            // The lock covers Init, Advise and the list add together, so two threads adding at
            // once cannot both run Init or lose a sink.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IAcRptEngineEventDispatch_SinkHelper tmpSinkHelper = new IAcRptEngineEventDispatch_SinkHelper();
                // Advise writes the cookie straight into the sink's field; if it throws, the sink
                // is never listed and finally still frees the lock.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                // Each sink carries just this one handler, so adding the same handler twice yields
                // two sinks and two cookies.
                tmpSinkHelper.m_OnFunctionDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // Removes the registered callbacks to this event
        public void remove_OnFunction(IAcRptEngineEventDispatch_OnFunctionEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // Null here means nothing was ever added or the last sink was already removed; the
                // call then does nothing.
                if ((this.m_aEventSinkHelpers != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEventDispatch_SinkHelper tmpSinkHelper = ((IAcRptEngineEventDispatch_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        // Delegate.Equals matches the same target and method, so an equal handler
                        // finds its sink; with duplicates the first listed one is taken.
                        if (((tmpSinkHelper.m_OnFunctionDelegate != null) 
                                    && tmpSinkHelper.m_OnFunctionDelegate.Equals(handler))) {
                            // Only one sink is removed per call, and the loop breaks right after,
                            // so the index shift from RemoveAt never reaches a later iteration.
                            this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // If there are no more events then release the connection point
                            if ((tmpCount > 1)) {
                                // tmpCount was read before RemoveAt, so more than 1 means other
                                // sinks remain: with 3 sinks, removing one leaves 2 and the
                                // connection point is kept.
                                break;
                            }
                            // With tmpCount 1 the list is now empty, so the point is released and
                            // both fields reset to null; the next add then runs Init again.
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
        
        event IAcRptEngineEventDispatch_OnFunctionEventHandler IAcRptEngineEventDispatch_Event.OnFunction {
            add {
                this.add_OnFunction(value);
            }
            remove {
                this.remove_OnFunction(value);
            }
        }
        
        /// <summary>
        /// obj is the engine object; the cast throws InvalidCastException if it does not implement
        /// IConnectionPointContainer, and no connection point is looked up until the first add.
        /// </summary>
        public IAcRptEngineEventDispatch_EventProvider(object obj) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(obj));
        }
        
        /// <summary>
        /// When nothing was ever added, or the last remove already released the point,
        /// m_ConnectionPoint is null and the method does nothing.
        /// </summary>
        public void Finalize() {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int tmpIdx = 0;
                    for (
                    ; (tmpIdx < tmpCount); 
                    tmpIdx = (tmpIdx + 1)) {
                        IAcRptEngineEventDispatch_SinkHelper tmpSinkHelper = ((IAcRptEngineEventDispatch_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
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
        /// Dispose runs the same unadvise and release as Finalize, then SuppressFinalize tells the
        /// garbage collector not to finalize this object.
        /// </summary>
        public void Dispose() {
            this.Finalize();
            GC.SuppressFinalize(this);
        }
    }
}

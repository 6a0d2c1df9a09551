/*
 * Tests the event providers that the interop types name for the report engine's two source
 * interfaces, run against a ComEventSource instead of the native engine. Each test gets a provider
 * from source.Events and adds or removes handlers, which the provider turns into Advise and
 * Unadvise calls on the source's connection points. It then raises events through Raise and checks
 * what the handlers wrote to heard and to the ref fields result, value and flag.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using ComEvents;
using Xunit;

namespace AcReport.Tests
{
    public class EngineEventTests
    {
        /// <summary>
        /// Offers a connection point for both source interfaces, so both the
        /// IAcRptEngineEvent_Event and IAcRptEngineEventDispatch_Event providers can advise. xUnit
        /// builds a new instance for each test, so every test starts with no sinks and fresh
        /// fields.
        /// </summary>
        readonly ComEventSource source = new ComEventSource(typeof(IAcRptEngineEvent), typeof(IAcRptEngineEventDispatch));
        readonly AcRptEngine engine = new Engine();
        readonly List<string> heard = new List<string>();
        /// <summary>
        /// These are the values the ref arguments carry in. A handler that leaves them alone sends
        /// back "in" and true, which is how the tests tell an untouched argument from a set one.
        /// </summary>
        object result = "in", value = "in";
        bool flag = true;

        /// <summary>
        /// Compares by reference, so "engine" in heard proves the handler got the very object
        /// passed to the raise.
        /// </summary>
        string Who(AcRptEngine a) => a == engine ? "engine" : "other";

        void Raise(Action<IAcRptEngineEvent> call) => source.Raise(call);

        [Fact]
        public void EachEventReachesOnlyItsOwnHandlerWithTheEnginesArguments()
        {
            // Every += below advises a separate sink, and each Raise calls all twelve of them.
            // Getting exactly one line per event shows that a sink with no delegate for that event
            // ignores it.
            IAcRptEngineEvent_Event events = source.Events<IAcRptEngineEvent_Event>();
            IAcModifyLogList log = new ModifyLogList();
            events.OnFunction += (AcRptEngine a, string b, object c, object d, object e, ref object f) => heard.Add($"OnFunction {Who(a)} {b} {c} {d} {e} {f}");
            events.OnGetValue += (string a, ref object b) => heard.Add($"OnGetValue {a} {b}");
            events.AfterPrint += a => heard.Add("AfterPrint " + Who(a));
            events.BeforePrint += a => heard.Add("BeforePrint " + Who(a));
            events.BeforeDesign += a => heard.Add("BeforeDesign " + Who(a));
            events.AfterDesign += a => heard.Add("AfterDesign " + Who(a));
            events.BeforePrepare += a => heard.Add("BeforePrepare " + Who(a));
            events.AfterPrepare += a => heard.Add("AfterPrepare " + Who(a));
            events.BeforePreview += a => heard.Add("BeforePreview " + Who(a));
            events.OnCellModify += (a, b, c, d, e) => heard.Add($"OnCellModify {Who(a)} {b} {c} {d} {e}");
            // d == log is True only if the handler received the same log instance that was raised.
            events.OnGetCellModifyLog += (a, b, c, d) => heard.Add($"OnGetCellModifyLog {Who(a)} {b} {c} {d == log}");
            events.OnMeasureCellModifyLog += (AcRptEngine a, int b, int c, ref bool d) => heard.Add($"OnMeasureCellModifyLog {Who(a)} {b} {c} {d}");

            Raise(s => s.OnFunction(engine, "SUM", 1, 2, 3, ref result));
            Raise(s => s.OnGetValue("Name", ref value));
            Raise(s => s.AfterPrint(engine));
            Raise(s => s.BeforePrint(engine));
            Raise(s => s.BeforeDesign(engine));
            Raise(s => s.AfterDesign(engine));
            Raise(s => s.BeforePrepare(engine));
            Raise(s => s.AfterPrepare(engine));
            Raise(s => s.BeforePreview(engine));
            Raise(s => s.OnCellModify(engine, 4, 5, "old", "new"));
            Raise(s => s.OnGetCellModifyLog(engine, 6, 7, log));
            Raise(s => s.OnMeasureCellModifyLog(engine, 8, 9, ref flag));

            // The ref arguments print as "in" and True because these handlers only read them.
            Assert.Equal(new[] {
                "OnFunction engine SUM 1 2 3 in", "OnGetValue Name in", "AfterPrint engine", "BeforePrint engine",
                "BeforeDesign engine", "AfterDesign engine", "BeforePrepare engine", "AfterPrepare engine",
                "BeforePreview engine", "OnCellModify engine 4 5 old new", "OnGetCellModifyLog engine 6 7 True",
                "OnMeasureCellModifyLog engine 8 9 True" }, heard);
        }

        void RaiseRefEvents()
        {
            Raise(s => s.OnFunction(engine, "SUM", 1, 2, 3, ref result));
            Raise(s => s.OnGetValue("Name", ref value));
            Raise(s => s.OnMeasureCellModifyLog(engine, 8, 9, ref flag));
        }

        [Fact]
        public void RefArgumentsComeBackAsTheHandlerSetThemAndUnchangedWithoutOne()
        {
            IAcRptEngineEvent_Event events = source.Events<IAcRptEngineEvent_Event>();
            // This sink has no handler for the ref events. The first round shows it still receives
            // them and leaves result, value and flag as they were.
            events.BeforePrint += a => { };
            RaiseRefEvents();
            Assert.Equal(("in", "in", true), (result, value, flag));

            // In the second round, b is "SUM" and c, d, e are 1, 2, 3, so f becomes "SUM(1,2,3)".
            // The next handler turns "Name" into "NAME" and the last one clears flag.
            events.OnFunction += (AcRptEngine a, string b, object c, object d, object e, ref object f) => f = $"{b}({c},{d},{e})";
            events.OnGetValue += (string a, ref object b) => b = a.ToUpperInvariant();
            events.OnMeasureCellModifyLog += (AcRptEngine a, int b, int c, ref bool d) => d = false;
            RaiseRefEvents();
            Assert.Equal(("SUM(1,2,3)", "NAME", false), (result, value, flag));
        }

        // Each remove below leaves a sink connected: removing the very last one ends in
        // Marshal.ReleaseComObject, which refuses the managed stand-in.
        [Fact]
        public void AHandlerAddedTwiceIsCalledTwiceAndEachRemoveUnadvisesOneSinkOnly()
        {
            IAcRptEngineEvent_Event events = source.Events<IAcRptEngineEvent_Event>();
            IAcRptEngineEvent_BeforePrintEventHandler twice = a => heard.Add("twice");
            events.BeforePrint += twice;
            events.BeforePrint += twice;
            events.BeforePrint += a => heard.Add("other");
            events.AfterPrint += a => heard.Add("after");

            // The sinks are twice, twice, other, then the AfterPrint sink, which ignores
            // BeforePrint. This raise gives twice, twice, other. Each -= drops one twice sink, so
            // the next raises give twice, other and then other alone, and AfterPrint still gives
            // after.
            Raise(s => s.BeforePrint(engine));
            events.BeforePrint -= twice;
            Raise(s => s.BeforePrint(engine));
            events.BeforePrint -= twice;
            Raise(s => s.BeforePrint(engine));
            Raise(s => s.AfterPrint(engine));

            Assert.Equal(new[] { "twice", "twice", "other", "twice", "other", "other", "after" }, heard);
        }

        [Fact]
        public void RemovingAHandlerNeverAddedDoesNothing()
        {
            // The first -= comes before any sink is advised, and the second finds no sink holding
            // never. Neither one throws or disturbs the added handler.
            IAcRptEngineEvent_Event events = source.Events<IAcRptEngineEvent_Event>();
            IAcRptEngineEvent_BeforePrintEventHandler never = a => heard.Add("never");
            events.BeforePrint -= never;
            events.BeforePrint += a => heard.Add("added");
            events.BeforePrint -= never;

            Raise(s => s.BeforePrint(engine));

            Assert.Equal(new[] { "added" }, heard);
        }

        [Fact]
        public void AddingFailsAndAdvisesNoSinkWhereTheObjectOffersNoConnectionPoint()
        {
            ComEventSource dispatchOnly = new ComEventSource(typeof(IAcRptEngineEventDispatch));
            IAcRptEngineEvent_Event events = dispatchOnly.Events<IAcRptEngineEvent_Event>();

            // The object offers only the dispatch interface, so FindConnectionPoint throws
            // CONNECT_E_NOCONNECTION, and that COMException passes out of the += with its error
            // code.
            COMException e = Assert.Throws<COMException>(() => events.BeforePrint += a => heard.Add("BeforePrint"));

            Assert.Equal(unchecked((int)0x80040200), e.ErrorCode);
            // The dispatch point is the only one this object has, so finding no sink there shows
            // the failed add advised nothing.
            dispatchOnly.Raise<IAcRptEngineEventDispatch>(s => heard.Add("advised"));
            Assert.Empty(heard);
        }

        [Fact]
        public void DisposeUnadvisesEverySinkStillConnected()
        {
            IAcRptEngineEvent_Event events = source.Events<IAcRptEngineEvent_Event>();
            events.BeforePrint += a => heard.Add("BeforePrint");
            events.AfterPrint += a => heard.Add("AfterPrint");

            ((IDisposable)events).Dispose();
            // After Dispose neither connection point holds a sink, so both raises call nothing.
            Raise(s => s.BeforePrint(engine));
            Raise(s => s.AfterPrint(engine));

            Assert.Empty(heard);
        }

        [Fact]
        public void DispatchOnFunctionReachesItsHandlerAndItsResultComesBack()
        {
            // The dispatch OnFunction has no engine argument. Raised with "SUM", 1, 2, 3, this
            // handler sets result to "SUM(1,2,3)".
            IAcRptEngineEventDispatch_Event events = source.Events<IAcRptEngineEventDispatch_Event>();
            events.OnFunction += (string a, object b, object c, object d, ref object e) => e = $"{a}({b},{c},{d})";

            // This calls source.Raise directly because the Raise helper is fixed to
            // IAcRptEngineEvent.
            source.Raise<IAcRptEngineEventDispatch>(s => s.OnFunction("SUM", 1, 2, 3, ref result));

            Assert.Equal("SUM(1,2,3)", result);
        }

        /// <summary>
        /// It is empty because the test only checks that the handler receives this same instance.
        /// </summary>
        sealed class ModifyLogList : IAcModifyLogList
        {
        }

        // The engine object that the engine hands to every event.
        sealed class Engine : AcRptEngine
        {
#pragma warning disable CS0067
            /// <summary>
            /// Nothing raises these events; the object is only handed to events so Who can
            /// recognise it by reference.
            /// </summary>
            public event IAcRptEngineEvent_OnFunctionEventHandler OnFunction;
            public event IAcRptEngineEvent_OnGetValueEventHandler OnGetValue;
            public event IAcRptEngineEvent_AfterPrintEventHandler AfterPrint;
            public event IAcRptEngineEvent_BeforePrintEventHandler BeforePrint;
            public event IAcRptEngineEvent_BeforeDesignEventHandler BeforeDesign;
            public event IAcRptEngineEvent_AfterDesignEventHandler AfterDesign;
            public event IAcRptEngineEvent_BeforePrepareEventHandler BeforePrepare;
            public event IAcRptEngineEvent_AfterPrepareEventHandler AfterPrepare;
            public event IAcRptEngineEvent_BeforePreviewEventHandler BeforePreview;
            public event IAcRptEngineEvent_OnCellModifyEventHandler OnCellModify;
            public event IAcRptEngineEvent_OnGetCellModifyLogEventHandler OnGetCellModifyLog;
            public event IAcRptEngineEvent_OnMeasureCellModifyLogEventHandler OnMeasureCellModifyLog;
#pragma warning restore CS0067
        }
    }
}

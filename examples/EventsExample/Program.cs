// Example of the two interop libraries: handlers added to the report engine's and the viewer
// control's events, and the events raised by the stand-in event source (stubs/ComEvents), as the
// native engine and control would raise them.
using System;
using AcReport;
using AcWebClient;
using ComEvents;

static class Program
{
    static int Main(string[] args)
    {
        if (args.Length == 0)
        {
            Console.WriteLine("usage: EventsExample FIELD [FIELD...]");
            return 1;
        }

        ComEventSource engine = new ComEventSource(typeof(IAcRptEngineEvent));
        IAcRptEngineEvent_Event engineEvents = engine.Events<IAcRptEngineEvent_Event>();
        engineEvents.OnGetValue += (string a, ref object b) => b = a.ToUpperInvariant();
        engineEvents.BeforePrint += a => Console.WriteLine("BeforePrint heard");
        engineEvents.AfterPrint += a => Console.WriteLine("AfterPrint heard");

        ComEventSource viewer = new ComEventSource(typeof(IAcWebClientViewEvents));
        viewer.Events<IAcWebClientViewEvents_Event>().OnKeyPress += (ref short Key) =>
        {
            Console.WriteLine("OnKeyPress heard: " + (char)Key);
            Key = (short)char.ToUpperInvariant((char)Key);
        };

        foreach (string field in args)
        {
            object value = null;
            engine.Raise<IAcRptEngineEvent>(s => s.OnGetValue(field, ref value));
            Console.WriteLine("OnGetValue " + field + " came back: " + value);
        }
        // The engine passes itself to these events; there is no engine object here.
        engine.Raise<IAcRptEngineEvent>(s => s.BeforePrint(null));
        engine.Raise<IAcRptEngineEvent>(s => s.AfterPrint(null));

        short key = (short)'a';
        viewer.Raise<IAcWebClientViewEvents>(s => s.OnKeyPress(ref key));
        Console.WriteLine("OnKeyPress came back: " + (char)key);
        return 0;
    }
}

/*
 * Tests the event providers for two viewer controls' source interfaces, each run against a
 * ComEventSource that offers just that interface. Each class adds handlers through the provider
 * from Events, raises events on the control through Raise, and reads back what the handlers wrote
 * to heard or to ref fields. xUnit makes a new instance for each test, so the fields start again
 * at their declared values.
 */
using System;
using System.Collections.Generic;
using ComEvents;
using Xunit;

namespace AcWebClient.Tests
{
    public class WebClientViewEventTests
    {
        readonly ComEventSource control = new ComEventSource(typeof(IAcWebClientViewEvents));
        readonly List<string> heard = new List<string>();
        /// <summary>
        /// 97 goes in as the key. The OnKeyPress handler that subtracts 32 sends back 65.
        /// </summary>
        short key = 97;

        void Raise(Action<IAcWebClientViewEvents> call) => control.Raise(call);

        [Fact]
        public void EveryEventReachesOnlyItsOwnHandler()
        {
            // Each += advises its own sink, and every raise reaches all eight. Getting one entry
            // per event shows that a sink acts only on its own event.
            IAcWebClientViewEvents_Event events = control.Events<IAcWebClientViewEvents_Event>();
            events.OnActivate += () => heard.Add("OnActivate");
            events.OnClick += () => heard.Add("OnClick");
            events.OnCreate += () => heard.Add("OnCreate");
            events.OnDblClick += () => heard.Add("OnDblClick");
            events.OnDestroy += () => heard.Add("OnDestroy");
            events.OnDeactivate += () => heard.Add("OnDeactivate");
            events.OnKeyPress += (ref short Key) => heard.Add("OnKeyPress " + Key);
            events.OnPaint += () => heard.Add("OnPaint");

            Raise(s => s.OnActivate());
            Raise(s => s.OnClick());
            Raise(s => s.OnCreate());
            Raise(s => s.OnDblClick());
            Raise(s => s.OnDestroy());
            Raise(s => s.OnDeactivate());
            // key is passed by ref so a handler could change it; this handler only reads 97.
            Raise(s => s.OnKeyPress(ref key));
            Raise(s => s.OnPaint());

            Assert.Equal(new[] { "OnActivate", "OnClick", "OnCreate", "OnDblClick", "OnDestroy", "OnDeactivate", "OnKeyPress 97", "OnPaint" }, heard);
        }

        [Fact]
        public void OnKeyPressKeyComesBackAsTheHandlerSetIt()
        {
            // The provider is used inline because it is needed only to advise this one sink.
            control.Events<IAcWebClientViewEvents_Event>().OnKeyPress += (ref short Key) => Key -= 32;

            Raise(s => s.OnKeyPress(ref key));

            Assert.Equal(65, key);
        }

        [Fact]
        public void RemovingOneOfTwoHandlersLeavesTheOtherHearing()
        {
            IAcWebClientViewEvents_Event events = control.Events<IAcWebClientViewEvents_Event>();
            IAcWebClientViewEvents_OnClickEventHandler first = () => heard.Add("first");
            events.OnClick += first;
            events.OnClick += () => heard.Add("second");

            // This removes only the sink holding first. The second sink stays advised, so the
            // connection point is never emptied.
            events.OnClick -= first;
            Raise(s => s.OnClick());

            Assert.Equal(new[] { "second" }, heard);
        }
    }

    public class ReportViewXEventTests
    {
        readonly ComEventSource control = new ComEventSource(typeof(IAcReportViewXEvents));
        readonly List<string> heard = new List<string>();
        /// <summary>
        /// These are the starting values of the resize ref arguments. The first test expects them
        /// printed unchanged, and the second expects each one replaced.
        /// </summary>
        int width = 640, height = 480, minWidth = 10, minHeight = 20, maxWidth = 800, maxHeight = 600;
        bool resize = true;

        void Raise(Action<IAcReportViewXEvents> call) => control.Raise(call);

        [Fact]
        public void EveryEventReachesOnlyItsOwnHandler()
        {
            IAcReportViewXEvents_Event events = control.Events<IAcReportViewXEvents_Event>();
            events.OnCanResize += (ref int NewWidth, ref int NewHeight, ref bool Resize) => heard.Add($"OnCanResize {NewWidth} {NewHeight} {Resize}");
            events.OnClick += () => heard.Add("OnClick");
            events.OnConstrainedResize += (ref int MinWidth, ref int MinHeight, ref int MaxWidth, ref int MaxHeight) => heard.Add($"OnConstrainedResize {MinWidth} {MinHeight} {MaxWidth} {MaxHeight}");
            events.OnDblClick += () => heard.Add("OnDblClick");
            events.OnResize += () => heard.Add("OnResize");

            // The handlers only read the ref arguments, so they print as 640 480 True and 10 20
            // 800 600.
            Raise(s => s.OnCanResize(ref width, ref height, ref resize));
            Raise(s => s.OnClick());
            Raise(s => s.OnConstrainedResize(ref minWidth, ref minHeight, ref maxWidth, ref maxHeight));
            Raise(s => s.OnDblClick());
            Raise(s => s.OnResize());

            Assert.Equal(new[] { "OnCanResize 640 480 True", "OnClick", "OnConstrainedResize 10 20 800 600", "OnDblClick", "OnResize" }, heard);
        }

        [Fact]
        public void ResizeArgumentsComeBackAsTheHandlerSetThem()
        {
            IAcReportViewXEvents_Event events = control.Events<IAcReportViewXEvents_Event>();
            // Every ref argument is set to a value unlike its start, so each assertion shows the
            // handler's write came back. Here 640, 480 and true become 320, 240 and false.
            events.OnCanResize += (ref int NewWidth, ref int NewHeight, ref bool Resize) => { NewWidth = 320; NewHeight = 240; Resize = false; };
            events.OnConstrainedResize += (ref int MinWidth, ref int MinHeight, ref int MaxWidth, ref int MaxHeight) => { MinWidth = 1; MinHeight = 2; MaxWidth = 3; MaxHeight = 4; };

            Raise(s => s.OnCanResize(ref width, ref height, ref resize));
            Raise(s => s.OnConstrainedResize(ref minWidth, ref minHeight, ref maxWidth, ref maxHeight));

            Assert.Equal((320, 240, false), (width, height, resize));
            Assert.Equal((1, 2, 3, 4), (minWidth, minHeight, maxWidth, maxHeight));
        }

        [Fact]
        public void RemovingOneOfTwoHandlersLeavesTheOtherHearing()
        {
            IAcReportViewXEvents_Event events = control.Events<IAcReportViewXEvents_Event>();
            IAcReportViewXEvents_OnResizeEventHandler first = () => heard.Add("first");
            events.OnResize += first;
            events.OnResize += () => heard.Add("second");

            // As with OnClick above, one of two sinks leaves, so the point still holds a sink and
            // only "second" is heard.
            events.OnResize -= first;
            Raise(s => s.OnResize());

            Assert.Equal(new[] { "second" }, heard);
        }
    }
}

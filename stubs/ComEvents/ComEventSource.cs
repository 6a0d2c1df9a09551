// Stand-in for the native side of a COM object's events (the report engine's, a viewer control's),
// which this machine can't host: the object's connection point container and its connection points,
// a call that raises an event on the sinks advised for a source interface, and the creation of the
// event provider that an _Event interface's ComEventInterface names, as the runtime does when a
// handler is added to an event of a COM object.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace ComEvents
{
    public sealed class ComEventSource : IConnectionPointContainer
    {
        const int CONNECT_E_NOCONNECTION = unchecked((int)0x80040200);

        readonly Dictionary<Guid, ConnectionPoint> points = new Dictionary<Guid, ConnectionPoint>();

        // One connection point for each source interface the object offers.
        public ComEventSource(params Type[] sourceInterfaces)
        {
            foreach (Type sourceInterface in sourceInterfaces)
                points.Add(sourceInterface.GUID, new ConnectionPoint());
        }

        // The provider that TEvent's ComEventInterface names, made for this object. Providers are
        // internal, so the runtime makes them by reflection, and so does this.
        public TEvent Events<TEvent>() where TEvent : class
        {
            Type provider = typeof(TEvent).GetCustomAttribute<ComEventInterfaceAttribute>().EventProvider;
            return (TEvent)Activator.CreateInstance(provider, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic,
                null, new object[] { this }, null);
        }

        // Raises an event: makes the call on every sink advised for TSource, in the order of their
        // Advise. The ref arguments of the call carry each sink's answer on to the next one.
        public void Raise<TSource>(Action<TSource> call)
        {
            foreach (object sink in points[typeof(TSource).GUID].Sinks())
                call((TSource)sink);
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            ConnectionPoint point;
            if (!points.TryGetValue(riid, out point))
                throw new COMException("The object offers no connection point for " + riid, CONNECT_E_NOCONNECTION);
            ppCP = point;
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            throw new NotSupportedException();
        }

        sealed class ConnectionPoint : IConnectionPoint
        {
            readonly SortedDictionary<int, object> sinks = new SortedDictionary<int, object>();
            int lastCookie;

            public object[] Sinks()
            {
                lock (sinks)
                    return sinks.Values.ToArray();
            }

            public void Advise(object pUnkSink, out int pdwCookie)
            {
                lock (sinks)
                {
                    pdwCookie = ++lastCookie;
                    sinks.Add(pdwCookie, pUnkSink);
                }
            }

            public void Unadvise(int dwCookie)
            {
                lock (sinks)
                    if (!sinks.Remove(dwCookie))
                        throw new COMException("No sink is advised with cookie " + dwCookie, CONNECT_E_NOCONNECTION);
            }

            public void GetConnectionInterface(out Guid pIID)
            {
                throw new NotSupportedException();
            }

            public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
            {
                throw new NotSupportedException();
            }

            public void EnumConnections(out IEnumConnections ppEnum)
            {
                throw new NotSupportedException();
            }
        }
    }
}

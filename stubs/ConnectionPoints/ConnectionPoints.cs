// A stand-in for an ActiveX control's connection points (IConnectionPointContainer and
// IConnectionPoint), which Mono cannot host: it keeps the advised sinks and fires events at them.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace ConnectionPoints
{
    public class ConnectionPointContainer : IConnectionPointContainer
    {
        readonly Dictionary<Guid, ConnectionPoint> points = new Dictionary<Guid, ConnectionPoint>();

        public ConnectionPointContainer(params Type[] eventInterfaces)
        {
            foreach (Type t in eventInterfaces) points[t.GUID] = new ConnectionPoint(this, t);
        }

        public ConnectionPoint this[Type eventInterface] => points[eventInterface.GUID];

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (!points.TryGetValue(riid, out ConnectionPoint cp))
                throw new COMException("No connection point for " + riid, unchecked((int)0x80040200)); // CONNECT_E_NOCONNECTION
            ppCP = cp;
        }

        /// <summary>
        /// Listing the connection points throws NotSupportedException in this stub, whereas a
        /// control's IConnectionPointContainer hands back an enumerator over its points.
        /// </summary>
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotSupportedException();
    }

    public class ConnectionPoint : IConnectionPoint
    {
        readonly IConnectionPointContainer container;
        readonly Type eventInterface;
        readonly Dictionary<int, object> sinks = new Dictionary<int, object>();
        int lastCookie;

        internal ConnectionPoint(IConnectionPointContainer container, Type eventInterface)
        {
            this.container = container;
            this.eventInterface = eventInterface;
        }

        public int Count => sinks.Count;

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            if (!eventInterface.IsInstanceOfType(pUnkSink))
                throw new COMException("The sink lacks " + eventInterface, unchecked((int)0x80040202)); // CONNECT_E_CANNOTCONNECT
            sinks.Add(pdwCookie = ++lastCookie, pUnkSink);
        }

        public void Unadvise(int dwCookie)
        {
            if (!sinks.Remove(dwCookie))
                throw new COMException("Unknown cookie " + dwCookie, unchecked((int)0x80040200)); // CONNECT_E_NOCONNECTION
        }

        /// <summary>The control's part: calls every advised sink through the event interface.</summary>
        public void Fire<T>(Action<T> call)
        {
            foreach (object sink in sinks.Values.ToList()) call((T)sink);
        }

        public void GetConnectionInterface(out Guid pIID) => pIID = eventInterface.GUID;

        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => ppCPC = container;

        public void EnumConnections(out IEnumConnections ppEnum) => throw new NotSupportedException();
    }
}

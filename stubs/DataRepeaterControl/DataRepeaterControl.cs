// Stand-in for the DataRepeater ActiveX control, which cannot run here (there is no COM). It is what the
// control is to the event provider and to AxHost: its connection point container and the connection point
// for DDataRepeaterEvents, keeping the advised sinks by cookie, and it raises events on those sinks.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using MSDataRepeaterLib;

#pragma warning disable 618 // UCOMIConnectionPoint and its container are what the event provider asks for.

namespace Stubs
{
	public class DataRepeaterControl : UCOMIConnectionPointContainer, UCOMIConnectionPoint
	{
		// CONNECT_E_NOCONNECTION: no connection point for that interface, or no sink under that cookie.
		const int NoConnection = unchecked((int)0x80040200);

		readonly SortedDictionary<int, DDataRepeaterEvents> sinks = new SortedDictionary<int, DDataRepeaterEvents>();
		int lastCookie;

		public int SinkCount
		{
			get { return sinks.Count; }
		}

		public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP)
		{
			if (riid != typeof(DDataRepeaterEvents).GUID)
				throw new COMException("The control has no connection point for " + riid, NoConnection);
			ppCP = this;
		}

		public void Advise(object pUnkSink, out int pdwCookie)
		{
			pdwCookie = ++lastCookie;
			sinks.Add(pdwCookie, (DDataRepeaterEvents)pUnkSink);
		}

		public void Unadvise(int dwCookie)
		{
			if (!sinks.Remove(dwCookie))
				throw new COMException("No sink is advised under cookie " + dwCookie, NoConnection);
		}

		// Raises one event: makes the call on every advised sink, in the order they were advised. The
		// by-ref variables that the call passes hold, afterwards, what the sinks left in them.
		public void Raise(Action<DDataRepeaterEvents> call)
		{
			foreach (DDataRepeaterEvents sink in sinks.Values)
				call(sink);
		}

		public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum)
		{
			throw new NotImplementedException();
		}

		public void GetConnectionInterface(out Guid pIID)
		{
			throw new NotImplementedException();
		}

		public void GetConnectionPointContainer(out UCOMIConnectionPointContainer ppCPC)
		{
			throw new NotImplementedException();
		}

		public void EnumConnections(out UCOMIEnumConnections ppEnum)
		{
			throw new NotImplementedException();
		}
	}
}

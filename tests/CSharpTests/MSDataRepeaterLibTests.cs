using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using MSDataRepeaterLib;
using Stubs;
using Xunit;

namespace CSharpTests
{
	public class MSDataRepeaterLibTests
	{
		// The control's events as the runtime hands them out: the provider that DDataRepeaterEvents_Event's
		// ComEventInterface attribute names, made for the control.
		internal static DDataRepeaterEvents_Event EventsOf(DataRepeaterControl control)
		{
			ComEventInterfaceAttribute eventInterface = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(
				typeof(DDataRepeaterEvents_Event), typeof(ComEventInterfaceAttribute));
			return (DDataRepeaterEvents_Event)Activator.CreateInstance(eventInterface.EventProvider, control);
		}

		// Each of the fourteen events once, as the control raises them, and what a handler that notes its event
		// and arguments notes for each.
		internal static void RaiseEveryEvent(DataRepeaterControl control)
		{
			// code is a single variable passed by ref to KeyDown, KeyUp and KeyPress in turn. A
			// handler that changed it would change what the later key events carry, and EveryEvent
			// would no longer match.
			short code = 65;
			bool cancel = false;
			control.Raise(s => s.Click()); control.Raise(s => s.DblClick());
			control.Raise(s => s.KeyDown(ref code, 1)); control.Raise(s => s.KeyUp(ref code, 2)); control.Raise(s => s.KeyPress(ref code));
			control.Raise(s => s.MouseDown(1, 2, 3, 4)); control.Raise(s => s.MouseMove(5, 6, 7, 8)); control.Raise(s => s.MouseUp(2, 0, 9, 10));
			control.Raise(s => s.ActiveRowChanged()); control.Raise(s => s.VisibleRecordsChanged()); control.Raise(s => s.CurrentRecordChanged());
			control.Raise(s => s.DataUpdate(ref cancel, 7, "Name")); control.Raise(s => s.RepeatedControlLoaded()); control.Raise(s => s.RepeatedControlUnload());
		}

		internal static readonly string[] EveryEvent = { "Click", "DblClick", "KeyDown 65 1", "KeyUp 65 2", "KeyPress 65", "MouseDown 1 2 3 4",
			"MouseMove 5 6 7 8", "MouseUp 2 0 9 10", "ActiveRowChanged", "VisibleRecordsChanged", "CurrentRecordChanged", "DataUpdate False 7 Name",
			"RepeatedControlLoaded", "RepeatedControlUnload" };

		// Has the control raise KeyPress, KeyDown and KeyUp (shift 1) and a DataUpdate of field "Name" with these by-ref
		// values; returns what came back to it, as "keyAscii keyCode keyCode cancel".
		internal static string ByRefValuesBack(DataRepeaterControl control, short pressed, short down, short up, bool cancel)
		{
			// Each lambda captures its parameter, so ref passes the captured variable itself. The
			// return line therefore reads what the last sink left in it, not the value the caller
			// passed.
			control.Raise(s => s.KeyPress(ref pressed));
			control.Raise(s => s.KeyDown(ref down, 1));
			control.Raise(s => s.KeyUp(ref up, 1));
			control.Raise(s => s.DataUpdate(ref cancel, 1, "Name"));
			return pressed + " " + down + " " + up + " " + cancel;
		}

		[Fact]
		public void EachEventReachesOnlyItsOwnHandlerAndEachRemovalUnadvisesItsSink()
		{
			DataRepeaterControl control = new DataRepeaterControl();
			DDataRepeaterEvents_Event events = EventsOf(control);
			List<string> got = new List<string>();
			DDataRepeaterEvents_ClickEventHandler click = () => got.Add("Click");
			DDataRepeaterEvents_DblClickEventHandler dblClick = () => got.Add("DblClick");
			DDataRepeaterEvents_KeyDownEventHandler keyDown = (ref short keyCode, short shift) => got.Add("KeyDown " + keyCode + " " + shift);
			DDataRepeaterEvents_KeyUpEventHandler keyUp = (ref short keyCode, short shift) => got.Add("KeyUp " + keyCode + " " + shift);
			DDataRepeaterEvents_KeyPressEventHandler keyPress = (ref short keyAscii) => got.Add("KeyPress " + keyAscii);
			DDataRepeaterEvents_MouseDownEventHandler mouseDown = (button, shift, x, y) => got.Add("MouseDown " + button + " " + shift + " " + x + " " + y);
			DDataRepeaterEvents_MouseMoveEventHandler mouseMove = (button, shift, x, y) => got.Add("MouseMove " + button + " " + shift + " " + x + " " + y);
			DDataRepeaterEvents_MouseUpEventHandler mouseUp = (button, shift, x, y) => got.Add("MouseUp " + button + " " + shift + " " + x + " " + y);
			DDataRepeaterEvents_ActiveRowChangedEventHandler activeRow = () => got.Add("ActiveRowChanged");
			DDataRepeaterEvents_VisibleRecordsChangedEventHandler visibleRecords = () => got.Add("VisibleRecordsChanged");
			DDataRepeaterEvents_CurrentRecordChangedEventHandler currentRecord = () => got.Add("CurrentRecordChanged");
			DDataRepeaterEvents_DataUpdateEventHandler dataUpdate = (ref bool cancel, object record, string field) => got.Add("DataUpdate " + cancel + " " + record + " " + field);
			DDataRepeaterEvents_RepeatedControlLoadedEventHandler loaded = () => got.Add("RepeatedControlLoaded");
			DDataRepeaterEvents_RepeatedControlUnloadEventHandler unload = () => got.Add("RepeatedControlUnload");
			events.Click += click; events.DblClick += dblClick; events.KeyDown += keyDown; events.KeyUp += keyUp;
			events.KeyPress += keyPress; events.MouseDown += mouseDown; events.MouseMove += mouseMove; events.MouseUp += mouseUp;
			events.ActiveRowChanged += activeRow; events.VisibleRecordsChanged += visibleRecords; events.CurrentRecordChanged += currentRecord;
			events.DataUpdate += dataUpdate; events.RepeatedControlLoaded += loaded; events.RepeatedControlUnload += unload;
			// Each handler added is one advised sink, so the fourteen additions give fourteen
			// sinks.
			Assert.Equal(14, control.SinkCount);

			RaiseEveryEvent(control);
			Assert.Equal(EveryEvent, got);

			events.Click -= click; events.DblClick -= dblClick; events.KeyDown -= keyDown; events.KeyUp -= keyUp;
			events.KeyPress -= keyPress; events.MouseDown -= mouseDown; events.MouseMove -= mouseMove; events.MouseUp -= mouseUp;
			events.ActiveRowChanged -= activeRow; events.VisibleRecordsChanged -= visibleRecords; events.CurrentRecordChanged -= currentRecord;
			events.DataUpdate -= dataUpdate; events.RepeatedControlLoaded -= loaded;
			// The thirteen removals leave only the sink of the RepeatedControlUnload handler.
			Assert.Equal(1, control.SinkCount);
			// The last removal unadvises its sink, then releases the connection point with Marshal.ReleaseComObject,
			// which only a COM object survives: the stand-in is none.
			Assert.Throws<ArgumentException>(() => events.RepeatedControlUnload -= unload);
			// The count is 0 even though the removal threw, so the sink is unadvised before the
			// release fails.
			Assert.Equal(0, control.SinkCount);
		}

		[Fact]
		public void ByRefValuesThatHandlersSetComeBackToTheControl()
		{
			DataRepeaterControl control = new DataRepeaterControl();
			DDataRepeaterEvents_Event events = EventsOf(control);
			events.KeyPress += (ref short keyAscii) => keyAscii = 0;
			events.KeyDown += (ref short keyCode, short shift) => keyCode += shift;
			events.KeyUp += (ref short keyCode, short shift) => keyCode = 13;
			events.DataUpdate += (ref bool cancel, object record, string field) => cancel = field == "Name";
			// Tracing the values: KeyPress 97 is set to 0, KeyDown 40 plus shift 1 gives 41, KeyUp
			// 27 is overwritten with 13, and DataUpdate of field "Name" sets cancel to True.
			Assert.Equal("0 41 13 True", ByRefValuesBack(control, 97, 40, 27, false));
		}

		[Fact]
		public void RemovingAHandlerStopsOnlyItAndRemovingOneNeverAddedChangesNothing()
		{
			DataRepeaterControl control = new DataRepeaterControl();
			DDataRepeaterEvents_Event events = EventsOf(control);
			int first = 0, second = 0;
			// never would add 100 to first, so first ending at 2 shows that it never ran.
			DDataRepeaterEvents_ClickEventHandler one = () => first++, two = () => second++, never = () => first += 100;
			events.Click += one;
			events.Click += two;
			control.Raise(s => s.Click());
			// After one Raise both counters are 1. Removing a handler that was never added leaves
			// both sinks advised.
			events.Click -= never;
			Assert.Equal(2, control.SinkCount);
			control.Raise(s => s.Click());
			events.Click -= one;
			// Only two is still advised, so this Raise moves second from 2 to 3 and leaves first
			// at 2.
			control.Raise(s => s.Click());
			Assert.Equal(2, first);
			Assert.Equal(3, second);
			Assert.Equal(1, control.SinkCount);
		}
	}
}

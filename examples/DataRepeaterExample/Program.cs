// The DataRepeater interop libraries in one short example, on the control's stand-in (stubs/DataRepeaterControl):
// the host's part, handlers on the control's events and on its Windows Forms wrapper, and what came back to the control.
//   DataRepeaterExample.exe <keys> [<field> ...]
// Each character of <keys> is a KeyPress of the control, each <field> a DataUpdate of that field ("" for none).
using System;
using System.Runtime.InteropServices;
using AxMSDataRepeaterLib;
using MSDataRepeaterLib;
using Stubs;

static class Program
{
	static void Main(string[] args)
	{
		DataRepeaterControl control = new DataRepeaterControl();
		// What the runtime does when a handler is added through DDataRepeaterEvents_Event: it makes the
		// provider that the interface's ComEventInterface attribute names, handing it the control.
		ComEventInterfaceAttribute eventInterface = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(
			typeof(DDataRepeaterEvents_Event), typeof(ComEventInterfaceAttribute));
		DDataRepeaterEvents_Event events = (DDataRepeaterEvents_Event)Activator.CreateInstance(eventInterface.EventProvider, control);
		events.KeyPress += (ref short keyAscii) => keyAscii = (short)char.ToUpperInvariant((char)keyAscii);
		events.DataUpdate += (ref bool cancel, object record, string field) => cancel = field.Length == 0;
		Console.WriteLine("Interop.MSDataRepeaterLib, handlers on the event provider (key to upper case, empty field cancelled):");
		RaiseEvents(control, args);

		// What AxDataRepeater.CreateSink does on Windows: a multicaster for the wrapper is advised on the control.
		DataRepeaterControl hosted = new DataRepeaterControl();
		AxDataRepeater wrapper = new AxDataRepeater();
		int cookie;
		hosted.Advise(new AxDataRepeaterEventMulticaster(wrapper), out cookie);
		wrapper.KeyPressEvent += (sender, e) => e.keyAscii = (short)char.ToLowerInvariant((char)e.keyAscii);
		wrapper.DataUpdate += (sender, e) => e.cancel = e.field.Length == 0;
		Console.WriteLine("AxInterop.MSDataRepeaterLib, handlers on AxDataRepeater (key to lower case, empty field cancelled):");
		RaiseEvents(hosted, args);
	}

	// Has the control raise a KeyPress for each key and a DataUpdate for each field, and prints what it got back.
	static void RaiseEvents(DataRepeaterControl control, string[] args)
	{
		foreach (char key in args[0])
		{
			short keyAscii = (short)key;
			control.Raise(sink => sink.KeyPress(ref keyAscii));
			Console.WriteLine("  KeyPress '{0}': the control gets '{1}'", key, (char)keyAscii);
		}
		for (int record = 1; record < args.Length; record++)
		{
			bool cancel = false;
			string field = args[record];
			control.Raise(sink => sink.DataUpdate(ref cancel, record, field));
			Console.WriteLine("  DataUpdate of record {0}, field '{1}': cancel = {2}", record, field, cancel);
		}
	}
}

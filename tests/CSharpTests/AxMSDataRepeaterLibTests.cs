using System;
using System.Collections.Generic;
using AxMSDataRepeaterLib;
using Stubs;
using Xunit;

namespace CSharpTests
{
	public class AxMSDataRepeaterLibTests
	{
		// A wrapper whose multicaster is advised on the control, as AxDataRepeater.CreateSink does on Windows.
		static AxDataRepeater Advised(DataRepeaterControl control)
		{
			AxDataRepeater wrapper = new AxDataRepeater();
			int cookie;
			// The cookie is dropped and the multicaster stays advised. Cookies count up from 1,
			// and Raise calls sinks in cookie order, so a second wrapper advised on the same
			// control is always called after the first.
			control.Advise(new AxDataRepeaterEventMulticaster(wrapper), out cookie);
			return wrapper;
		}

		[Fact]
		public void EachControlEventReachesTheWrappersEventOfItsNameWithTheWrapperAsSender()
		{
			DataRepeaterControl control = new DataRepeaterControl();
			AxDataRepeater wrapper = Advised(control);
			List<string> got = new List<string>();
			// Any event whose sender is not the wrapper gets a prefix, so a wrong sender makes the
			// list differ from EveryEvent.
			Action<object, string> note = (sender, text) => got.Add((sender == wrapper ? "" : "other sender: ") + text);
			wrapper.ClickEvent += (sender, e) => note(sender, "Click");
			wrapper.DblClick += (sender, e) => note(sender, "DblClick");
			wrapper.KeyDownEvent += (sender, e) => note(sender, "KeyDown " + e.keyCode + " " + e.shift);
			wrapper.KeyUpEvent += (sender, e) => note(sender, "KeyUp " + e.keyCode + " " + e.shift);
			wrapper.KeyPressEvent += (sender, e) => note(sender, "KeyPress " + e.keyAscii);
			wrapper.MouseDownEvent += (sender, e) => note(sender, "MouseDown " + e.button + " " + e.shift + " " + e.x + " " + e.y);
			wrapper.MouseMoveEvent += (sender, e) => note(sender, "MouseMove " + e.button + " " + e.shift + " " + e.x + " " + e.y);
			wrapper.MouseUpEvent += (sender, e) => note(sender, "MouseUp " + e.button + " " + e.shift + " " + e.x + " " + e.y);
			wrapper.ActiveRowChanged += (sender, e) => note(sender, "ActiveRowChanged");
			wrapper.VisibleRecordsChanged += (sender, e) => note(sender, "VisibleRecordsChanged");
			wrapper.CurrentRecordChanged += (sender, e) => note(sender, "CurrentRecordChanged");
			wrapper.DataUpdate += (sender, e) => note(sender, "DataUpdate " + e.cancel + " " + e.record + " " + e.field);
			wrapper.RepeatedControlLoaded += (sender, e) => note(sender, "RepeatedControlLoaded");
			wrapper.RepeatedControlUnload += (sender, e) => note(sender, "RepeatedControlUnload");

			MSDataRepeaterLibTests.RaiseEveryEvent(control);
			Assert.Equal(MSDataRepeaterLibTests.EveryEvent, got);
		}

		[Fact]
		public void KeysAndCancelSetByHandlersComeBackToTheControlButShiftDoesNot()
		{
			DataRepeaterControl control = new DataRepeaterControl();
			AxDataRepeater first = Advised(control), second = Advised(control);
			first.KeyPressEvent += (sender, e) => e.keyAscii = 0;
			first.KeyDownEvent += (sender, e) => { e.keyCode = 13; e.shift = 4; };
			first.KeyUpEvent += (sender, e) => { e.keyCode = 27; e.shift = 4; };
			first.DataUpdate += (sender, e) => e.cancel = true;
			// What the control hands the next sink is what it got back from the first.
			List<string> seen = new List<string>();
			second.KeyDownEvent += (sender, e) => seen.Add(e.keyCode + " " + e.shift);
			second.KeyUpEvent += (sender, e) => seen.Add(e.keyCode + " " + e.shift);
			// Tracing the values: first sets KeyPress 97 to 0, and second has no KeyPress handler,
			// so 0 comes back. First sets KeyDown 40 to 13, and second sees 13 with shift 1,
			// because shift reaches each sink by value and the 4 that first wrote goes nowhere.
			// KeyUp gives 27 the same way, and cancel comes back True.
			Assert.Equal("0 13 27 True", MSDataRepeaterLibTests.ByRefValuesBack(control, 97, 40, 40, false));
			Assert.Equal(new[] { "13 1", "27 1" }, seen);
		}

		[Fact]
		public void WithNoHandlerTheControlsByRefValuesComeBackUnchanged()
		{
			DataRepeaterControl control = new DataRepeaterControl();
			Advised(control);
			// With only the multicaster advised, each by-ref value returns as it was sent,
			// including cancel = true.
			Assert.Equal("97 40 41 True", MSDataRepeaterLibTests.ByRefValuesBack(control, 97, 40, 41, true));
		}
	}
}

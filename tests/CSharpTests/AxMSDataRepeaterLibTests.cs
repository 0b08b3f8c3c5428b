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
			control.Advise(new AxDataRepeaterEventMulticaster(wrapper), out cookie);
			return wrapper;
		}

		[Fact]
		public void EachControlEventReachesTheWrappersEventOfItsNameWithTheWrapperAsSender()
		{
			DataRepeaterControl control = new DataRepeaterControl();
			AxDataRepeater wrapper = Advised(control);
			List<string> got = new List<string>();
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

			short code = 65;
			bool cancel = true;
			control.Raise(s => s.Click()); control.Raise(s => s.DblClick());
			control.Raise(s => s.KeyDown(ref code, 1)); control.Raise(s => s.KeyUp(ref code, 2)); control.Raise(s => s.KeyPress(ref code));
			control.Raise(s => s.MouseDown(1, 2, 3, 4)); control.Raise(s => s.MouseMove(5, 6, 7, 8)); control.Raise(s => s.MouseUp(2, 0, 9, 10));
			control.Raise(s => s.ActiveRowChanged()); control.Raise(s => s.VisibleRecordsChanged()); control.Raise(s => s.CurrentRecordChanged());
			control.Raise(s => s.DataUpdate(ref cancel, 7, "Name")); control.Raise(s => s.RepeatedControlLoaded()); control.Raise(s => s.RepeatedControlUnload());
			Assert.Equal(new[] { "Click", "DblClick", "KeyDown 65 1", "KeyUp 65 2", "KeyPress 65", "MouseDown 1 2 3 4", "MouseMove 5 6 7 8",
				"MouseUp 2 0 9 10", "ActiveRowChanged", "VisibleRecordsChanged", "CurrentRecordChanged", "DataUpdate True 7 Name",
				"RepeatedControlLoaded", "RepeatedControlUnload" }, got);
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
			short pressed = 97, down = 40, up = 40;
			bool cancel = false;
			control.Raise(s => s.KeyPress(ref pressed));
			control.Raise(s => s.KeyDown(ref down, 1));
			control.Raise(s => s.KeyUp(ref up, 1));
			control.Raise(s => s.DataUpdate(ref cancel, 1, "Name"));
			Assert.Equal(0, pressed);
			Assert.Equal(13, down);
			Assert.Equal(27, up);
			Assert.True(cancel);
			Assert.Equal(new[] { "13 1", "27 1" }, seen);
		}

		[Fact]
		public void WithNoHandlerTheControlsByRefValuesComeBackUnchanged()
		{
			DataRepeaterControl control = new DataRepeaterControl();
			Advised(control);
			short pressed = 97, down = 40, up = 41;
			bool cancel = true;
			control.Raise(s => s.KeyPress(ref pressed));
			control.Raise(s => s.KeyDown(ref down, 1));
			control.Raise(s => s.KeyUp(ref up, 1));
			control.Raise(s => s.DataUpdate(ref cancel, 1, "Name"));
			Assert.Equal(97, pressed);
			Assert.Equal(40, down);
			Assert.Equal(41, up);
			Assert.True(cancel);
		}
	}
}

/*
 * Drives the Events example's Form1 through Windows Forms and checks what its handlers write into
 * the text boxes. The tests cover clicking an empty box and a filled one, leaving a box, and the
 * button that adds a box. Click raises a click the way the control's own OnClick does, with no
 * mouse involved.
 */
using System;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

// WinForms under Mono wants one UI thread at a time: no test runs beside another.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace CSharpTests
{
	public class EventsTests
	{
		// What a user's click does to the control: its OnClick raises Click.
		internal static void Click(Control control)
		{
			// OnClick is protected, so it is reached through reflection, and the control's Click
			// handlers run as they would for a user's click.
			typeof(Control).GetMethod("OnClick", BindingFlags.Instance | BindingFlags.NonPublic)
				.Invoke(control, new object[] { EventArgs.Empty });
		}

		[Fact]
		public void ClickingAnEmptyBoxWritesTheHandlersTextAndABoxWithTextKeepsIt()
		{
			using (Events.Form1 form = new Events.Form1())
			{
				form.Show();
				Control empty = form.Controls["TextBox1"], filled = form.Controls["TextBox6"];
				filled.Text = "schon da";
				Click(empty);
				Click(filled);
				Assert.Equal("TBClickHandler was called", empty.Text);
				Assert.Equal("schon da", filled.Text);
			}
		}

		[Fact]
		public void LeavingABoxWritesItsName()
		{
			using (Events.Form1 form = new Events.Form1())
			{
				form.Show();
				form.ActiveControl = form.Controls["TextBox1"];
				form.ActiveControl = form.Controls["TextBox2"];
				Assert.Equal("TextBox1 was left", form.Controls["TextBox1"].Text);
				Assert.Equal("", form.Controls["TextBox2"].Text);
			}
		}

		[Fact]
		public void AddButtonAddsABoxUnderItWhoseClickRunsTheClickHandler()
		{
			using (Events.Form1 form = new Events.Form1())
			{
				form.Show();
				Button button = (Button)form.Controls["btnAddTB"];
				// PerformClick runs the button's Click handlers, which add a box named tbNew. The
				// asserts that follow fix its place: 20 pixels below the button, at the button's
				// Left and with its Width.
				button.PerformClick();
				Control added = form.Controls["tbNew"];
				Assert.Equal(button.Bottom + 20, added.Top);
				Assert.Equal(button.Left, added.Left);
				Assert.Equal(button.Width, added.Width);
				Click(added);
				Assert.Equal("TBClickHandler was called", added.Text);
			}
		}
	}
}

/*
 * A Windows Forms window with six text boxes and a button, started by Main. Each text box property
 * setter moves the Click and Leave handlers from the old box to the new one, so the assignments in
 * InitializeComponent wire the events before the controls are laid out. Clicking an empty box
 * fills it with a message, and leaving a box replaces its text with its name. The button creates a
 * further text box beneath itself at run time and hooks only the Click handler to it.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace Events
{
	public class Form1 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Each field is meant to be assigned through the property named in its attribute, because
		/// a direct field write would skip the event wiring in the setter.
		/// </summary>
		[AccessedThroughProperty("TextBox1")]
		private System.Windows.Forms.TextBox _TextBox1;
		[AccessedThroughProperty("btnAddTB")]
		private System.Windows.Forms.Button _btnAddTB;
		[AccessedThroughProperty("TextBox2")]
		private System.Windows.Forms.TextBox _TextBox2;
		[AccessedThroughProperty("TextBox6")]
		private System.Windows.Forms.TextBox _TextBox6;
		[AccessedThroughProperty("TextBox3")]
		private System.Windows.Forms.TextBox _TextBox3;
		[AccessedThroughProperty("TextBox4")]
		private System.Windows.Forms.TextBox _TextBox4;
		[AccessedThroughProperty("TextBox5")]
		private System.Windows.Forms.TextBox _TextBox5;
		private System.ComponentModel.IContainer components;

     	[STAThread()]
			public static void Main() {
			Application.Run(new Form1());
			}

		public Form1() {
			InitializeComponent();
		}

		protected override void Dispose(bool disposing) {
			if (disposing) {
				if (!(components == null)) {
					components.Dispose();
				}
			}
			base.Dispose(disposing);

		}

		internal virtual System.Windows.Forms.TextBox TextBox1 {
			get { return _TextBox1; }
			// The old box is unhooked before the new one is hooked, so a replaced box no longer
			// calls these handlers and assigning the same box again does not subscribe it twice.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {

				if (_TextBox1 != null) {
					_TextBox1.Click -= TBClickHandler;
					_TextBox1.Leave -= TBLeaveHandler;
				}
				_TextBox1 = value;
				if (_TextBox1 != null) {
					_TextBox1.Click += TBClickHandler;
					_TextBox1.Leave += TBLeaveHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox TextBox2 {
			get { return _TextBox2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {

				if (_TextBox2 != null) {
					_TextBox2.Click -= TBClickHandler;
					_TextBox2.Leave -= TBLeaveHandler;
				}
				_TextBox2 = value;
				if (_TextBox2 != null) {
					_TextBox2.Click += TBClickHandler;
					_TextBox2.Leave += TBLeaveHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox TextBox3 {
			get { return _TextBox3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {

				if (_TextBox3 != null) {
					_TextBox3.Click -= TBClickHandler;
					_TextBox3.Leave -= TBLeaveHandler;
				}
				_TextBox3 = value;
				if (_TextBox3 != null) {
					_TextBox3.Click += TBClickHandler;
					_TextBox3.Leave += TBLeaveHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox TextBox4 {
			get { return _TextBox4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {

				if (_TextBox4 != null) {
					_TextBox4.Click -= TBClickHandler;
					_TextBox4.Leave -= TBLeaveHandler;
				}
				_TextBox4 = value;
				if (_TextBox4 != null) {
					_TextBox4.Click += TBClickHandler;
					_TextBox4.Leave += TBLeaveHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox TextBox5 {
			get { return _TextBox5; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {

				if (_TextBox5 != null) {
					_TextBox5.Click -= TBClickHandler;
					_TextBox5.Leave -= TBLeaveHandler;
				}
				_TextBox5 = value;
				if (_TextBox5 != null) {
					_TextBox5.Click += TBClickHandler;
					_TextBox5.Leave += TBLeaveHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox TextBox6 {
			get { return _TextBox6; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {

				if (_TextBox6 != null) {
					_TextBox6.Click -= TBClickHandler;
					_TextBox6.Leave -= TBLeaveHandler;
				}
				_TextBox6 = value;
				if (_TextBox6 != null) {
					_TextBox6.Click += TBClickHandler;
					_TextBox6.Leave += TBLeaveHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Button btnAddTB {
			get { return _btnAddTB; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (_btnAddTB != null)
					_btnAddTB.Click -= btnAddTB_Click;

				_btnAddTB = value;

				if (_btnAddTB != null)
					_btnAddTB.Click += btnAddTB_Click;
			}
		}

		/// <summary>
		/// Each control is assigned through its property, so its handlers are attached here; layout
		/// is suspended until all seven controls are added to Controls.
		/// </summary>
		[DebuggerStepThrough()]
		private void InitializeComponent() {
			this.TextBox1 = new System.Windows.Forms.TextBox();
			this.TextBox2 = new System.Windows.Forms.TextBox();
			this.TextBox3 = new System.Windows.Forms.TextBox();
			this.TextBox4 = new System.Windows.Forms.TextBox();
			this.TextBox5 = new System.Windows.Forms.TextBox();
			this.TextBox6 = new System.Windows.Forms.TextBox();
			this.btnAddTB = new System.Windows.Forms.Button();
			this.SuspendLayout();
			//
			//TextBox1
			//
			this.TextBox1.Location = new System.Drawing.Point(24, 24);
			this.TextBox1.Name = "TextBox1";
			this.TextBox1.Size = new System.Drawing.Size(144, 20);
			this.TextBox1.TabIndex = 0;
			this.TextBox1.Text = "";
			//
			//TextBox2
			//
			this.TextBox2.Location = new System.Drawing.Point(24, 48);
			this.TextBox2.Name = "TextBox2";
			this.TextBox2.Size = new System.Drawing.Size(144, 20);
			this.TextBox2.TabIndex = 1;
			this.TextBox2.Text = "";
			//
			//TextBox3
			//
			this.TextBox3.Location = new System.Drawing.Point(24, 72);
			this.TextBox3.Name = "TextBox3";
			this.TextBox3.Size = new System.Drawing.Size(144, 20);
			this.TextBox3.TabIndex = 2;
			this.TextBox3.Text = "";
			//
			//TextBox4
			//
			this.TextBox4.Location = new System.Drawing.Point(24, 96);
			this.TextBox4.Name = "TextBox4";
			this.TextBox4.Size = new System.Drawing.Size(144, 20);
			this.TextBox4.TabIndex = 3;
			this.TextBox4.Text = "";
			//
			//TextBox5
			//
			this.TextBox5.Location = new System.Drawing.Point(24, 120);
			this.TextBox5.Name = "TextBox5";
			this.TextBox5.Size = new System.Drawing.Size(144, 20);
			this.TextBox5.TabIndex = 4;
			this.TextBox5.Text = "";
			//
			//TextBox6
			//
			this.TextBox6.Location = new System.Drawing.Point(24, 144);
			this.TextBox6.Name = "TextBox6";
			this.TextBox6.Size = new System.Drawing.Size(144, 20);
			this.TextBox6.TabIndex = 5;
			this.TextBox6.Text = "";
			//
			//btnAddTB
			//
			this.btnAddTB.Location = new System.Drawing.Point(200, 24);
			this.btnAddTB.Name = "btnAddTB";
			this.btnAddTB.Size = new System.Drawing.Size(160, 40);
			this.btnAddTB.TabIndex = 7;
			this.btnAddTB.Text = "Add new TB + Handler";
			//
			//Form1
			//
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(400, 190);
			this.Controls.Add(this.btnAddTB);
			this.Controls.Add(this.TextBox1);
			this.Controls.Add(this.TextBox2);
			this.Controls.Add(this.TextBox3);
			this.Controls.Add(this.TextBox4);
			this.Controls.Add(this.TextBox5);
			this.Controls.Add(this.TextBox6);
			this.Name = "Form1";
			this.Text = "Form1";
			this.ResumeLayout(false);

		}

		private void TBLeaveHandler(Object sender, System.EventArgs e)
		{
			// The cast holds because these handlers are attached only to text boxes.
			TextBox TB = (TextBox)sender;
			// For example, leaving TextBox3 sets its text to "TextBox3 was left", overwriting
			// anything typed.
			TB.Text = TB.Name + " was left";
		}

		private void TBClickHandler(Object sender, System.EventArgs e)
		{
			TextBox TB = (TextBox)sender;
			// The message is written only when the box is empty, so typed text or an earlier "was
			// left" text stays.
			if (string.Compare(TB.Text, "") == 0)
				TB.Text = "TBClickHandler was called";
		}

		private void btnAddTB_Click(Object sender, System.EventArgs e)
		{
			TextBox newTB = new TextBox();
			newTB.Name = "tbNew";
			// With the button at top 24 and height 40, the new box's top is 24 + 40 + 20 = 84; its
			// left is 200 and its width is 160.
			newTB.Top = this.btnAddTB.Top + this.btnAddTB.Height + 20;
			newTB.Left = this.btnAddTB.Left;
			newTB.Width = this.btnAddTB.Width;
			newTB.Visible = true;
			// Every click adds another box named "tbNew" at the same position.
			this.Controls.Add(newTB);
			// Only Click is hooked, so leaving this box does not change its text.
			newTB.Click += TBClickHandler;
		}

	}

}

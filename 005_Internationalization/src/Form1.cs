/*
 * A Windows Forms window whose visible texts can be switched at run time among three cultures. On
 * load it uses the current culture if that is en-US or ru-RU, otherwise de-DE, and each language
 * menu item reloads a fixed culture. Every path goes through ReadResources, which overwrites the
 * designer's placeholder texts.
 */
using System;
using System.Diagnostics;
using System.Windows.Forms;
using System.Resources;
using System.Reflection;
using System.Globalization;

namespace Internationalization
{
	/// <summary>
	/// Zusammenfassung für Form1.
	/// </summary>
	public class Form1 : System.Windows.Forms.Form
	{
		private System.Windows.Forms.MainMenu MainMenu1;
		private System.Windows.Forms.MenuItem mnuGer;
		private System.Windows.Forms.MenuItem mnuEng;
		private System.Windows.Forms.MenuItem mnuRus;
		private System.Windows.Forms.Label Label1;
		private System.Windows.Forms.TextBox TextBox1;
		private System.Windows.Forms.Button Button1;
		private System.Windows.Forms.GroupBox GroupBox1;
		private System.Windows.Forms.MenuItem mnuLanguage;
		/// <summary>
		/// Erforderliche Designervariable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;

		public Form1()
		{
			//
			// Erforderlich für die Unterstützung des Windows Forms-Designers
			//
			Load += new System.EventHandler(this.Form1_Load);
			// Load is attached before the controls exist, which works because Load fires only when
			// the form is first shown.
			InitializeComponent();
		}

		/// <summary>
		/// Die verwendeten Ressourcen bereinigen.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Vom Windows Form-Designer generierter Code
		/// <summary>
		/// Erforderliche Methode für die Designerunterstützung.
		/// Der Inhalt der Methode darf nicht mit dem Code-Editor geändert werden.
		/// </summary>
		[DebuggerStepThrough]
		private void InitializeComponent()
		{
			MainMenu1 = new System.Windows.Forms.MainMenu();
			mnuLanguage = new System.Windows.Forms.MenuItem();
			mnuGer = new System.Windows.Forms.MenuItem();
			mnuEng = new System.Windows.Forms.MenuItem();
			mnuRus = new System.Windows.Forms.MenuItem();
			Label1 = new System.Windows.Forms.Label();
			TextBox1 = new System.Windows.Forms.TextBox();
			Button1 = new System.Windows.Forms.Button();
			GroupBox1 = new System.Windows.Forms.GroupBox();
			GroupBox1.SuspendLayout();
			SuspendLayout();
			//
			// MainMenu1
			//
			MainMenu1.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
																				 this.mnuLanguage});
			//
			// mnuLanguage
			//
			mnuLanguage.Index = 0;
			mnuLanguage.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
																				   this.mnuGer,
																				   this.mnuEng,
																				   this.mnuRus});
			mnuLanguage.Text = "Sprache";
			//
			// mnuGer
			//
			mnuGer.Index = 0;
			mnuGer.Text = "Deutsch";
			mnuGer.Click += new System.EventHandler(this.mnuGer_Click);
			//
			// mnuEng
			//
			mnuEng.Index = 1;
			mnuEng.Text = "Englisch";
			mnuEng.Click += new System.EventHandler(this.mnuEng_Click);
			//
			// mnuRus
			//
			mnuRus.Index = 2;
			mnuRus.Text = "Russisch";
			mnuRus.Click += new System.EventHandler(this.mnuRus_Click);
			//
			// Label1
			//
			Label1.Location = new System.Drawing.Point(16, 32);
			Label1.Name = "Label1";
			Label1.Size = new System.Drawing.Size(104, 23);
			Label1.TabIndex = 0;
			Label1.Text = "Label1";
			Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			//
			// TextBox1
			//
			TextBox1.Location = new System.Drawing.Point(136, 32);
			TextBox1.Name = "TextBox1";
			TextBox1.Size = new System.Drawing.Size(160, 20);
			TextBox1.TabIndex = 1;
			TextBox1.Text = "TextBox1";
			//
			// Button1
			//
			Button1.Location = new System.Drawing.Point(200, 72);
			Button1.Name = "Button1";
			Button1.Size = new System.Drawing.Size(96, 40);
			Button1.TabIndex = 2;
			Button1.Text = "Button1";
			//
			// GroupBox1
			//
			GroupBox1.Controls.AddRange(new System.Windows.Forms.Control[] {
																			   this.Label1,
																			   this.TextBox1,
																			   this.Button1});
			GroupBox1.Location = new System.Drawing.Point(32, 16);
			GroupBox1.Name = "GroupBox1";
			GroupBox1.Size = new System.Drawing.Size(312, 128);
			GroupBox1.TabIndex = 3;
			GroupBox1.TabStop = false;
			GroupBox1.Text = "GroupBox1";
			//
			// Form1
			//
			AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			ClientSize = new System.Drawing.Size(368, 166);
			Controls.AddRange(new System.Windows.Forms.Control[] {
																	 this.GroupBox1});
			Menu = MainMenu1;
			Name = "Form1";
			Text = "Form1";
			GroupBox1.ResumeLayout(false);
			ResumeLayout(false);
		}
		#endregion

		/// <summary>
		/// Der Haupteinsprungpunkt für die Anwendung.
		/// </summary>
		[STAThread]
		public static void Main()
		{
			Application.Run(new Form1());
		}
		private void ReadResources(string sLang)
		{
			// Each culture has its own base name, e.g. "ru-RU" gives
			// "Internationalization.MyResources_ru-RU", looked up in this form's assembly.
			ResourceManager oRes = new ResourceManager("Internationalization.MyResources_" + sLang, this.GetType().Assembly );
			// A key that is not found yields null, which leaves that control's text empty.
			Label1.Text = oRes.GetString("Label1.Text");
			Button1.Text = oRes.GetString("Button1.Text");
			TextBox1.Text = oRes.GetString("TextBox1.Text");
			GroupBox1.Text = oRes.GetString("GroupBox1.Text");
			Text = oRes.GetString("frmMain.Text");
			mnuLanguage.Text = oRes.GetString("mnuLanguage.Text");
			mnuGer.Text = oRes.GetString("mnuGer.Text");
			mnuEng.Text = oRes.GetString("mnuEng.Text");
			mnuRus.Text = oRes.GetString("mnuRus.Text");
		}
		private void mnuGer_Click(object sender, System.EventArgs e)
		{
			ReadResources("de-DE");		
		}

		private void mnuEng_Click(object sender, System.EventArgs e)
		{
			ReadResources("en-US");
		}

		private void mnuRus_Click(object sender, System.EventArgs e)
		{
			ReadResources("ru-RU");		
		}

		private void Form1_Load(object sender, System.EventArgs e)
		{
			string sLanguage;
			// The culture name is compared exactly, so "en-GB" does not match "en-US" and falls
			// back to German.
			sLanguage = System.Globalization.CultureInfo.CurrentCulture.ToString();
			// Ressourcen gibt es nur für Deutsch, Englisch und Russisch; jede andere Kultur bekommt die deutschen Texte.
			if (sLanguage != "en-US" && sLanguage != "ru-RU")
				sLanguage = "de-DE";
			ReadResources(sLanguage);	
		}
	}
}

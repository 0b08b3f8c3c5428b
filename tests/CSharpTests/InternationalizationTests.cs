using System.Globalization;
using System.Threading;
using System.Windows.Forms;
using Xunit;

namespace CSharpTests
{
	public class InternationalizationTests
	{
		static readonly string[] German = { "Ihr Name:", "Speichern", "Hallo Welt", "Eingabe", "Internationalisierung", "Sprache", "Deutsch", "Englisch", "Russisch" };
		static readonly string[] English = { "Your name:", "Save", "Hello world", "Input", "Internationalization", "Language", "German", "English", "Russian" };
		static readonly string[] Russian = { "Ваше имя:", "Сохранить", "Привет, мир", "Ввод", "Интернационализация", "Язык", "Немецкий", "Английский", "Русский" };

		// The nine texts in the order of the resource keys: Label1, Button1, TextBox1, GroupBox1, the form, the menus.
		static string[] Texts(Form form)
		{
			Control group = form.Controls["GroupBox1"];
			MenuItem language = form.Menu.MenuItems[0];
			return new[] { group.Controls["Label1"].Text, group.Controls["Button1"].Text, group.Controls["TextBox1"].Text, group.Text, form.Text,
				language.Text, language.MenuItems[0].Text, language.MenuItems[1].Text, language.MenuItems[2].Text };
		}

		// Shows Form1, whose Load reads the texts of the current culture, under the given culture.
		static Internationalization.Form1 ShowIn(string culture)
		{
			CultureInfo before = Thread.CurrentThread.CurrentCulture;
			Thread.CurrentThread.CurrentCulture = new CultureInfo(culture);
			Internationalization.Form1 form = new Internationalization.Form1();
			try { form.Show(); }
			finally { Thread.CurrentThread.CurrentCulture = before; }
			return form;
		}

		[Fact]
		public void LoadShowsTheTextsOfTheCurrentCulture()
		{
			using (Internationalization.Form1 form = ShowIn("en-US"))
				Assert.Equal(English, Texts(form));
			// A culture without resources of its own gets the German texts.
			using (Internationalization.Form1 form = ShowIn("fr-FR"))
				Assert.Equal(German, Texts(form));
		}

		[Fact]
		public void LanguageMenuSwitchesAllTexts()
		{
			using (Internationalization.Form1 form = ShowIn("en-US"))
			{
				form.Menu.MenuItems[0].MenuItems[2].PerformClick();
				Assert.Equal(Russian, Texts(form));
				form.Menu.MenuItems[0].MenuItems[0].PerformClick();
				Assert.Equal(German, Texts(form));
			}
		}
	}
}

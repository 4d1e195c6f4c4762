using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using DialPad;

[assembly: Xunit.CollectionBehavior(DisableTestParallelization = true)]

namespace DialPad.Tests
{
	/// <summary>
	/// Answers dialogs and reaches the form's private members.
	/// </summary>
	internal static class Ui
	{
		private static readonly List<System.Windows.Forms.Timer> _timers = new List<System.Windows.Forms.Timer>();

		/// <summary>
		/// Starts a timer that hands the first shown form that pick accepts to act, once.
		/// </summary>
		public static System.Windows.Forms.Timer WhenShown(Func<Form, bool> pick, Action<Form> act)
		{
			System.Windows.Forms.Timer timer = new System.Windows.Forms.Timer();
			timer.Interval = 50;
			timer.Tick += delegate {
				Form found = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Visible && pick(f));
				if (found == null)
					return;
				timer.Stop();
				act(found);
			};
			timer.Start();
			_timers.Add(timer);
			return timer;
		}

		/// <summary>
		/// Stops the timers still waiting, so that none answers a later test's dialog.
		/// </summary>
		public static void StopAll()
		{
			_timers.ForEach(t => t.Stop());
			_timers.Clear();
		}

		/// <summary>
		/// Answers the next message box with result and keeps its text in texts.
		/// </summary>
		public static void AnswerMessage(DialogResult result, List<string> texts)
		{
			WhenShown(f => f.GetType().Name == "MessageBoxForm", f => {
				texts.Add(string.Join(" ", f.GetType().GetFields(BindingFlags.Instance | BindingFlags.NonPublic).Where(x => x.FieldType == typeof(string)).Select(x => (string)x.GetValue(f))));
				f.DialogResult = result;
			});
		}

		public static void Click(Form form, string text)
		{
			form.Controls.OfType<Button>().First(b => b.Text == text).PerformClick();
		}

		/// <summary>
		/// PerformClick on a menu item of either kind.
		/// </summary>
		public static void Press(object item)
		{
			item.GetType().GetMethod("PerformClick", Type.EmptyTypes).Invoke(item, null);
		}

		public static T Get<T>(object target, string name)
		{
			return (T)target.GetType().GetField(name, BindingFlags.Instance | BindingFlags.NonPublic).GetValue(target);
		}

		public static void Call(object target, string name, params object[] args)
		{
			target.GetType().GetMethod(name, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(target, args);
		}
	}

	/// <summary>
	/// The modem stand-in from stubs/, answering on COM7 in the given folder.
	/// </summary>
	internal sealed class Modem : IDisposable
	{
		public const string PortName = "COM7";
		private readonly Process _process;
		private readonly string _transcript;
		private readonly string _link;

		public Modem(string folder)
		{
			string script = Path.Combine(Session.RepositoryFolder, "stubs", "modem.py");
			_transcript = Path.Combine(folder, "modem.txt");
			_link = Path.Combine(folder, PortName);
			_process = Process.Start(new ProcessStartInfo("python3", "\"" + script + "\" \"" + folder + "\" 7 \"" + _transcript + "\"") { UseShellExecute = false });
			for (int i = 0; i < 100 && !File.Exists(_link); i++)
				Thread.Sleep(50);
		}

		/// <summary>
		/// The command lines received, once at least count have come.
		/// </summary>
		public string[] Commands(int count)
		{
			string[] lines = new string[0];
			for (int i = 0; i < 60 && lines.Length < count; i++) {
				Thread.Sleep(50);
				lines = File.Exists(_transcript) ? File.ReadAllLines(_transcript) : new string[0];
			}
			return lines;
		}

		public void Signal(string name)
		{
			Process.Start(new ProcessStartInfo("kill", "-" + name + " " + _process.Id) { UseShellExecute = false }).WaitForExit();
		}

		public void Dispose()
		{
			if (_process.HasExited)
				return;
			Signal("CONT");
			Signal("TERM");
			_process.WaitForExit(5000);
		}
	}

	/// <summary>
	/// One run of the program: a FormMain opened past the licence dialog with Later, in a
	/// folder of its own, and the files it writes removed afterwards.
	/// </summary>
	internal sealed class Session : IDisposable
	{
		public static readonly string SettingsPath = Path.ChangeExtension(Application.ExecutablePath, ".ini");
		public static readonly string LogPath = Path.Combine(Application.StartupPath, "Log.txt");
		public static readonly string DataFolder = Path.Combine(Application.StartupPath, "Data");
		public static readonly string RepositoryFolder = findRepository();

		public readonly string Folder = Path.Combine(Path.GetTempPath(), "dialpad-" + Guid.NewGuid().ToString("N"));
		public readonly Modem Modem;
		public FormMain Form;
		public string LicenceAnswer = "Later";
		public bool LicenceShown;
		private readonly string _oldFolder = Environment.CurrentDirectory;

		public Session(bool withModem)
		{
			Directory.CreateDirectory(Folder);
			Environment.CurrentDirectory = Folder;
			if (withModem)
				Modem = new Modem(Folder);
		}

		public FormMain Open()
		{
			LicenceShown = false;
			System.Windows.Forms.Timer timer = Ui.WhenShown(f => f is FormDlgLicense, f => {
				LicenceShown = true;
				Ui.Click(f, LicenceAnswer);
			});
			Form = new FormMain();
			Form.Show();
			Application.DoEvents();
			timer.Stop();
			return Form;
		}

		public T Get<T>(string name)
		{
			return Ui.Get<T>(Form, name);
		}

		/// <summary>
		/// Choose the stand-in's port and connect.
		/// </summary>
		public void Connect()
		{
			Get<ComboBox>("comboPort").SelectedItem = Modem.PortName;
			Get<RadioButton>("radioConnectOpen").PerformClick();
		}

		public string[] LogLines()
		{
			return File.ReadAllLines(LogPath);
		}

		public void Dispose()
		{
			Ui.StopAll();
			if (!Form.IsDisposed)
				Form.Close();
			if (Modem != null)
				Modem.Dispose();
			Environment.CurrentDirectory = _oldFolder;
			Directory.Delete(Folder, true);
			File.Delete(SettingsPath);
			File.Delete(LogPath);
			if (Directory.Exists(DataFolder))
				Directory.Delete(DataFolder, true);
		}

		private static string findRepository()
		{
			string folder = AppDomain.CurrentDomain.BaseDirectory;
			while (!File.Exists(Path.Combine(folder, "stubs", "modem.py")))
				folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar));
			return folder;
		}
	}
}

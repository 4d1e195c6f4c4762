/*
 * Checks the edge and failure paths under the jobs: the licence dialog refusing keys and the Exit
 * answer, the two ways connecting can fail, AwIni defaults and line-keeping writes, and AwCommLE
 * on a port that is not there.
 */
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Telsano.Comm;
using Telsano.Setting;
using Xunit;

namespace DialPad.Tests
{
	/// <summary>
	/// The rules and error paths the jobs rest on.
	/// </summary>
	public class RuleTests
	{
		[Fact]
		public void LicenceDialog_RefusesWrongAndEmptyKeyThenLaterGivesNo()
		{
			List<string> messages = new List<string>();
			using (FormDlgLicense dialog = new FormDlgLicense(AppValue.LicenseKey)) {
				Ui.WhenShown(f => f == dialog, f => {
					foreach (string typed in new[] { "0000-0000-0000-0000", "" }) {
						f.Controls.OfType<TextBox>().Single().Text = typed;
						// Queued before each click because MessageBox.Show is modal inside the
						// click handler.
						Ui.AnswerMessage(DialogResult.OK, messages);
						Ui.Click(f, "Register");
						// A refused key leaves the dialog open for the next try.
						Assert.True(f.Visible);
					}
					Ui.Click(f, "Later");
				});
				// ShowDialog blocks, and the WhenShown timer runs the handler inside its modal
				// loop.
				Assert.Equal(DialogResult.No, dialog.ShowDialog());
			}
			Ui.StopAll();
			// There is one message for each of the two refused keys.
			Assert.Equal(2, messages.Count);
			Assert.All(messages, m => Assert.Contains("not correct", m));
		}

		[Fact]
		public void LicenceExit_ClosesWithoutWritingSettings()
		{
			using (Session s = new Session(false)) {
				// Exit closes the licence dialog with Cancel.
				s.LicenceAnswer = "Exit";
				// Mono's WinForms throws when Show goes on with a form closed in its Load; the
				// program ends there all the same.
				try {
					s.Open();
				}
				catch (System.NullReferenceException) {
				}
				Assert.True(s.LicenceShown);
				Assert.True(s.Form.IsDisposed);
				// The run ends before anything is saved, so no settings file is written.
				Assert.False(File.Exists(Session.SettingsPath));
			}
		}

		[Fact]
		public void Connect_PortThatCannotBeOpened_ShowsMessageAndStaysDisconnected()
		{
			using (Session s = new Session(true)) {
				s.Open();
				// Ends the modem script process before connecting, so the port cannot be opened.
				s.Modem.Dispose();
				List<string> messages = new List<string>();
				Ui.AnswerMessage(DialogResult.OK, messages);
				s.Connect();
				Assert.Contains("Cannot open the port " + Modem.PortName, messages.Single());
				Assert.True(s.Get<RadioButton>("radioConnectClose").Checked);
				Assert.All(s.Get<Button[]>("_buttonNumber"), b => Assert.False(b.Enabled));
			}
		}

		[Fact]
		public void Connect_ModemThatDoesNotAnswer_ShowsMessageClosesPortAndStaysDisconnected()
		{
			using (Session s = new Session(true)) {
				s.Open();
				// Stopped through the one-second wait for OK; let go later, as closing the port
				// waits until the modem has taken what was sent.
				s.Modem.Signal("STOP");
				new System.Threading.Thread(() => { System.Threading.Thread.Sleep(2500); s.Modem.Signal("CONT"); }).Start();
				List<string> messages = new List<string>();
				Ui.AnswerMessage(DialogResult.OK, messages);
				s.Connect();
				Assert.Contains("Cannot communicate with the modem", messages.Single());
				Assert.True(s.Get<RadioButton>("radioConnectClose").Checked);
				Assert.All(s.Get<Button[]>("_buttonSend").Skip(1), b => Assert.False(b.Enabled));
				// After the failed handshake, the comm object's private _port field is back to
				// null.
				Assert.Null(Ui.Get<object>(s.Get<AwCommLE>("_comm"), "_port"));
			}
		}

		[Fact]
		public void AwIni_MissingFileSectionOrKeyGivesDefault()
		{
			string path = Path.GetTempFileName();
			// Deleting the new temp file leaves a path to a missing file.
			File.Delete(path);
			AwIni ini = new AwIni(path);
			Assert.Equal("none", ini.GetValue("Main", "Key", "none"));
			File.WriteAllLines(path, new[] { "[Other]", "Key=1", "[Main]", "Other=2" });
			Assert.Equal("none", ini.GetValue("Absent", "Key", "none"));
			Assert.Equal("none", ini.GetValue("Main", "Key", "none"));
			File.Delete(path);
		}

		[Fact]
		public void AwIni_WriteValueReplacesAddsKeyAddsSectionAndKeepsOtherLines()
		{
			string path = Path.GetTempFileName();
			File.WriteAllLines(path, new[] { "; note", "[Main]", "Key=1", "Kept=x", "", "[Other]", "Key=2" });
			AwIni ini = new AwIni(path);
			ini.WriteValue("Main", "Key", "3");
			ini.WriteValue("Main", "New", "");
			ini.WriteValue("Added", "Key", "4");
			// Key=3 replaces the old line in place. New= goes after Kept=x, the section's last
			// non-blank line, so it lands before the blank line. [Added] and its key are appended
			// at the end.
			Assert.Equal(new[] { "; note", "[Main]", "Key=3", "Kept=x", "New=", "", "[Other]", "Key=2", "[Added]", "Key=4" }, File.ReadAllLines(path));
			// An empty value is returned as "", not as the default, because the key is found.
			Assert.Equal("", ini.GetValue("Main", "New", "none"));
			Assert.Equal("2", ini.GetValue("Other", "Key", "none"));
			File.Delete(path);
		}

		[Fact]
		public void AwCommLE_MissingPortDoesNotOpenAndClosedPortIsHarmless()
		{
			AwCommLE comm = new AwCommLE();
			// No port 250 is expected to exist, so OpenPort fails and returns false.
			comm.PortNumber = 250;
			Assert.False(comm.OpenPort());
			// Writing to and closing a port that was never opened must not throw.
			comm.WriteText("ATH\r");
			comm.ClosePort();
		}
	}
}

/*
 * Drives FormMain end to end through Session. Each test opens the form past the licence dialog, in
 * some tests with the modem script process on COM7. It reaches controls through their private
 * field names and checks the AT command lines in the modem transcript, the log file, the settings
 * and page files, and control state. Dialing tests call Connect first, because the number and send
 * buttons are checked enabled after connecting and disabled after hanging up.
 */
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Xunit;

namespace DialPad.Tests
{
	/// <summary>
	/// One test a job, through FormMain as the program joins it.
	/// </summary>
	public class JobTests
	{
		[Fact]
		public void Start_ShowsLicenceThenMainWindowWithRowsAndDirectButtons()
		{
			// Without a modem process; only the window is checked.
			using (Session s = new Session(false)) {
				s.Open();
				Assert.True(s.LicenceShown);
				Assert.True(s.Form.Visible);
				// The contents panel holds 25 row text boxes and the direct panel 20 page buttons.
				Assert.Equal(25, s.Get<Panel>("panelContents2").Controls.OfType<TextBox>().Count());
				Assert.Equal(20, s.Get<Panel>("panelMemoryDirect").Controls.OfType<Button>().Count());
			}
		}

		[Fact]
		public void PortList_ListsTheModemPort()
		{
			// With the modem script running, its port exists when the form fills the port list.
			using (Session s = new Session(true)) {
				s.Open();
				Assert.Contains(Modem.PortName, s.Get<ComboBox>("comboPort").Items.Cast<string>());
			}
		}

		[Fact]
		public void Connect_InitialisesModemAndEnablesButtons()
		{
			using (Session s = new Session(true)) {
				s.Open();
				s.Connect();
				// Commands(2) waits until two lines have arrived. With no settings file the
				// connect dial uses PT, the same prefix as the mode-0 Tone step in ToneAndPulse.
				Assert.Equal(new[] { "ATV1Q0", "ATDPT;" }, s.Modem.Commands(2));
				Assert.All(s.Get<Button[]>("_buttonNumber"), b => Assert.True(b.Enabled));
				// Index 0 is skipped because the row arrays are used from 1, as data[25] and
				// direct[20] show elsewhere.
				Assert.All(s.Get<Button[]>("_buttonSend").Skip(1), b => Assert.True(b.Enabled));
			}
		}

		[Fact]
		public void Keypad_DialsKeyAndLogsItWithTime()
		{
			using (Session s = new Session(true)) {
				s.Open();
				s.Connect();
				s.Get<Button>("buttonNumber5").PerformClick();
				// The key press is the third command, built from the prefix held in the private
				// _parameterTP field.
				Assert.Equal("ATD" + s.Get<string>("_parameterTP") + "5;", s.Modem.Commands(3).Last());
				// A log line is the date and time, two spaces, then what was dialled.
				Assert.Matches(@"^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d  5$", s.LogLines().Last());
			}
		}

		[Fact]
		public void RowSend_DialsOnlyDialCharactersOfTheRow()
		{
			using (Session s = new Session(true)) {
				s.Open();
				s.Connect();
				// Row 3's text mixes dial characters with separators and words.
				s.Get<TextBox[]>("_textContents2")[3].Text = "03-1234 (ext.5)*#";
				s.Get<Button[]>("_buttonSend")[3].PerformClick();
				// Only digits, * and # are kept, so "03-1234 (ext.5)*#" dials 0312345*#.
				Assert.Equal("ATD" + s.Get<string>("_parameterTP") + "0312345*#;", s.Modem.Commands(3).Last());
				Assert.EndsWith("  0312345*#", s.LogLines().Last());
			}
		}

		[Fact]
		public void ToneAndPulse_WithModeGiveTheDialPrefix()
		{
			using (Session s = new Session(true)) {
				// Written before Open so the form loads it. SignalType=1 with ModeIndex=0 gives
				// TP, the same as the mode-0 Pulse step below.
				File.WriteAllLines(Session.SettingsPath, new[] { "[FormMain]", "SignalType=1", "ModeIndex=0" });
				s.Open();
				s.Connect();
				Assert.Equal("ATDTP;", s.Modem.Commands(2).Last());
				ComboBox mode = s.Get<ComboBox>("comboMode");
				// Two transcript lines come from connecting, and each step adds one.
				int count = 2;
				// A mode change alone, and a Tone/Pulse change alone, each give the new prefix.
				foreach (string[] step in new[] { new[] { "1", "radioPulse", "P" }, new[] { "1", "radioTone", "T" }, new[] { "0", "radioTone", "PT" }, new[] { "0", "radioPulse", "TP" } }) {
					mode.SelectedIndex = int.Parse(step[0]);
					s.Get<RadioButton>(step[1]).PerformClick();
					s.Get<Button>("buttonNumber1").PerformClick();
					// The four steps give P, T, PT and TP. Mode 1 dials one letter; mode 0 dials
					// two letters in an order set by Tone or Pulse.
					Assert.Equal("ATD" + step[2] + "1;", s.Modem.Commands(++count).Last());
				}
			}
		}

		[Fact]
		public void Disconnect_HangsUpAndDisablesButtons()
		{
			using (Session s = new Session(true)) {
				s.Open();
				s.Connect();
				// Hanging up sends ATH as the third command.
				s.Get<RadioButton>("radioConnectClose").PerformClick();
				Assert.Equal("ATH", s.Modem.Commands(3).Last());
				Assert.All(s.Get<Button[]>("_buttonNumber"), b => Assert.False(b.Enabled));
				Assert.All(s.Get<Button[]>("_buttonSend").Skip(1), b => Assert.False(b.Enabled));
			}
		}

		[Fact]
		public void Pages_SaveOldPageLoadNewPageAndMarkDirectButton()
		{
			using (Session s = new Session(false)) {
				Directory.CreateDirectory(Session.DataFolder);
				// Page 2's rows are written ahead, in the Data folder as 002.ini.
				File.WriteAllLines(Path.Combine(Session.DataFolder, "002.ini"), new[] { "[FormMain]", "1_01=Office" });
				s.Open();
				TextBox[] memo = s.Get<TextBox[]>("_textContents1");
				Button[] direct = s.Get<Button[]>("_buttonMemoryDirect");
				memo[1].Text = "Home";
				direct[2].PerformClick();
				// Leaving page 1 first writes its rows to 001.ini, with memo row 1 stored under
				// key 1_01.
				Assert.Contains("1_01=Home", File.ReadAllLines(Path.Combine(Session.DataFolder, "001.ini")));
				Assert.Equal("Office", memo[1].Text);
				// Only the current page's direct button is red; the others keep the default text
				// colour.
				Assert.Equal(Color.Red, direct[2].ForeColor);
				Assert.Equal(SystemColors.ControlText, direct[1].ForeColor);
				direct[20].PerformClick();
				// Direct button n selects page index n-1, so button 20 selects index 19.
				Assert.Equal(19, s.Get<ComboBox>("comboMemory").SelectedIndex);
				Assert.Equal(Color.Red, direct[20].ForeColor);
			}
		}

		[Fact]
		public void PageName_EditAndEnterStoreAndShowIt()
		{
			using (Session s = new Session(false)) {
				s.Open();
				TextBox edit = s.Get<TextBox>("textMemoryEdit");
				s.Get<Button>("buttonMemoryEdit").PerformClick();
				edit.Text = "Office";
				// Called by reflection because a KeyDown event cannot be raised on the box from
				// outside; DoEvents then runs any work the handler queued.
				Ui.Call(s.Form, "textMemoryEdit_KeyDown", edit, new KeyEventArgs(Keys.Enter));
				Application.DoEvents();
				// The page name is stored in the main settings file under Memory_001, and the page
				// list shows it as "[001] Office".
				Assert.Contains("Memory_001=Office", File.ReadAllLines(Session.SettingsPath));
				Assert.Equal("[001] Office", s.Get<ComboBox>("comboMemory").Items[0]);
				Assert.False(edit.Visible);
			}
		}

		[Fact]
		public void ClearCurrentPage_AnsweredYesEmptiesRows()
		{
			using (Session s = new Session(false)) {
				s.Open();
				TextBox[] memo = s.Get<TextBox[]>("_textContents1");
				TextBox[] data = s.Get<TextBox[]>("_textContents2");
				memo[1].Text = "Home";
				data[25].Text = "0123";
				// Queued before pressing, because the confirmation box is modal and Press does not
				// return until it closes; the timer answers it from inside that modal loop.
				Ui.AnswerMessage(DialogResult.Yes, new List<string>());
				Ui.Press(s.Get<object>("menuToolContentsClear"));
				// Every row from 1 up, in both columns, is emptied.
				Assert.All(memo.Skip(1).Concat(data.Skip(1)), t => Assert.Equal("", t.Text));
			}
		}

		[Fact]
		public void ClearLog_AnsweredYesEmptiesLogAndLoggingGoesOn()
		{
			using (Session s = new Session(true)) {
				s.Open();
				s.Connect();
				s.Get<Button>("buttonNumber5").PerformClick();
				Ui.AnswerMessage(DialogResult.Yes, new List<string>());
				Ui.Press(s.Get<object>("menuToolLogClear"));
				// The log file still exists after clearing, as ReadAllLines would throw on a
				// missing file.
				Assert.Empty(s.LogLines());
				s.Get<Button>("buttonNumber6").PerformClick();
				// Single proves that only the new dial was logged after the clear.
				Assert.EndsWith("  6", s.LogLines().Single());
			}
		}

		[Fact]
		public void About_ShowsNameVersionAndEdition()
		{
			using (Session s = new Session(false)) {
				s.Open();
				string shown = null;
				// Registered before the menu is pressed, as the About box is shown modally. The
				// handler reads every label and presses OK so that Press can return.
				Ui.WhenShown(f => f is FormDlgAbout, f => {
					shown = string.Join("|", f.Controls.OfType<Label>().Select(l => l.Text));
					Ui.Click(f, "OK");
				});
				Ui.Press(s.Get<object>("menuHelpAbout"));
				Assert.Contains("Dial Pad", shown);
				Assert.Contains(typeof(FormMain).Assembly.GetName().Version.ToString(), shown);
				Assert.Contains(AppEdition.LightEdition, shown);
			}
		}

		[Fact]
		public void Exit_SavesSettingsAndNextStartShowsThem()
		{
			using (Session s = new Session(true)) {
				s.Open();
				s.Get<ComboBox>("comboPort").SelectedIndex = 1;
				s.Get<ComboBox>("comboMode").SelectedIndex = 1;
				s.Get<RadioButton>("radioPulse").PerformClick();
				s.Get<ComboBox>("comboMemory").SelectedIndex = 2;
				s.Get<TextBox[]>("_textContents2")[4].Text = "0123";
				s.Get<Splitter>("splitterContents").SplitPosition = 200;
				s.Form.Location = new Point(100, 120);
				// Exit closes and disposes the form, which writes the settings file that the
				// second Open reads.
				Ui.Press(s.Get<object>("menuFileExit"));
				Assert.True(s.Form.IsDisposed);

				// The same Session is still in use, so SettingsPath, which is only deleted in
				// Dispose, still holds the saved values.
				s.Open();
				Assert.True(s.Get<RadioButton>("radioPulse").Checked);
				Assert.Equal(1, s.Get<ComboBox>("comboPort").SelectedIndex);
				Assert.Equal(1, s.Get<ComboBox>("comboMode").SelectedIndex);
				Assert.Equal(2, s.Get<ComboBox>("comboMemory").SelectedIndex);
				Assert.Equal("0123", s.Get<TextBox[]>("_textContents2")[4].Text);
				Assert.Equal(200, s.Get<Splitter>("splitterContents").SplitPosition);
				Assert.Equal(new Point(100, 120), s.Form.Location);
			}
		}
	}
}

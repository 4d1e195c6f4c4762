/*
 * Drives a modem over a serial port as a dial pad: key presses and stored numbers become "ATD"
 * commands, and each one is appended to a timestamped log. At load the form reads settings from an
 * ini file and builds rows 2-25 of memo, data and send controls by copying the row-1 designer
 * controls. It also builds direct page buttons 2-20 and lists every COM port that will open. Text
 * is kept in 100 pages, one ini file each, under a Data folder. Changing page first saves the page
 * being left, then loads the new one. Connecting opens the port, checks for "OK" and enables the
 * keys; disconnecting hangs up and disables them.
 */
using System;
using System.Drawing;
using System.Threading;
using System.Windows.Forms;
using System.Text;
using System.IO;
using Telsano.Comm;
using Telsano.Setting;
using Telsano.Utility;

namespace DialPad
{
	public partial class FormMain : Form
	{
		public FormMain()
		{
			InitializeComponent();
		}

		/// <summary>
		/// Serial wrapper used both to probe ports at load and to send AT commands while the
		/// connect button is checked.
		/// </summary>
		AwCommLE _comm = new AwCommLE();
		/// <summary>
		/// Application-wide settings such as page names, license key and last selections, as
		/// opposed to the per-page AwIni built from a page path.
		/// </summary>
		AwIni _ini = new AwIni();
		AwFormSetting _fs = new AwFormSetting();
		/// <summary>
		/// Index 0-9 hold the digit keys, 10 holds '*' and 11 holds '#'. The whole group is enabled
		/// or disabled together with the connection.
		/// </summary>
		Button[] _buttonNumber = new Button[12];
		/// <summary>
		/// Sized 26 so rows can be indexed 1-25; index 0 stays unused, as in the two text-box
		/// arrays.
		/// </summary>
		Button[] _buttonSend = new Button[26];
		/// <summary>
		/// The regular font that the send buttons share. A highlighted button gets a bold copy of it,
		/// which is disposed when the button goes back to this one.
		/// </summary>
		Font _buttonSendFont;
		TextBox[] _textContents1 = new TextBox[26];
		TextBox[] _textContents2 = new TextBox[26];
		/// <summary>
		/// Direct page buttons indexed 1-20; index 0 is unused.
		/// </summary>
		Button[] _buttonMemoryDirect = new Button[21];

		string _dataFolderPath = Application.StartupPath + "\\Data";
		/// <summary>
		/// Index 0 is never filled; setupArrayValue fills 1-100.
		/// </summary>
		string[] _dataPath = new string[101];
		string _logPath = Application.StartupPath + "\\Log.txt";
		/// <summary>
		/// Page number 1-100 being switched to; set at the start of a page change.
		/// </summary>
		int _newMemoryNum = 0;
		/// <summary>
		/// Page whose text is on screen, updated only after a switch finishes, so saveContentsText
		/// still writes to the page being left; 0 means nothing is loaded yet.
		/// </summary>
		int _oldMemoryNum = 0;
		/// <summary>
		/// Dial modifiers placed right after "ATD"; the default matches tone with mode index 0, and
		/// radioTone_CheckedChanged recomputes it.
		/// </summary>
		string _parameterTP = "PT";
		/// <summary>
		/// Set when the license dialog is cancelled so FormClosing saves nothing.
		/// </summary>
		bool _directCloseRequested = false;

		/// <summary>
		/// Only row 1 and direct button 1 exist in the designer; the rest are stored by
		/// FormMain_Load, which relies on this running first. Paths come out as Data\001.ini up to
		/// Data\100.ini, e.g. i = 7 gives Data\007.ini.
		/// </summary>
		private void setupArrayValue()
		{
			// Number-key buttons: indices 0-11
			_buttonNumber[0] = buttonNumber0;
			_buttonNumber[1] = buttonNumber1;
			_buttonNumber[2] = buttonNumber2;
			_buttonNumber[3] = buttonNumber3;
			_buttonNumber[4] = buttonNumber4;
			_buttonNumber[5] = buttonNumber5;
			_buttonNumber[6] = buttonNumber6;
			_buttonNumber[7] = buttonNumber7;
			_buttonNumber[8] = buttonNumber8;
			_buttonNumber[9] = buttonNumber9;
			_buttonNumber[10] = buttonAsterisk;
			_buttonNumber[11] = buttonSharp;

			_textContents1[1] = textContents1_1;
			_textContents2[1] = textContents2_1;
			_buttonSend[1] = buttonSend1;
			_buttonMemoryDirect[1] = buttonMemoryDirect1;

			for (int i = 1; i <= 100; i++)
			{
				_dataPath[i] = _dataFolderPath + "\\" + i.ToString("000") + ".ini";
			}
		}

		/// <summary>
		/// Entries are added in page order, so list index + 1 is the page number. Each entry has a
		/// six-character prefix, e.g. page 3 named "Home" shows "[003] Home", which
		/// buttonMemoryEdit_Click strips with Substring(6).
		/// </summary>
		private void setupComboMemory()
		{
			comboMemory.BeginUpdate();
			comboMemory.Items.Clear();
			for (int i = 1; i <= 100; i++)
			{
				string iniKeyName = "Memory_" + i.ToString("000");
				string memoryName = _ini.GetValue(this.Name, iniKeyName, "");
				comboMemory.Items.Add("[" + i.ToString("000") + "] " + memoryName);
			}
			comboMemory.EndUpdate();
		}

		/// <summary>
		/// Loads page _newMemoryNum: keys "1_01"-"1_25" fill the Memo column and "2_01"-"2_25" the
		/// Data column; a missing key gives empty text.
		/// </summary>
		private void setupContentsText()
		{
			string iniPath = _dataPath[_newMemoryNum];
			AwIni ini = new AwIni(iniPath);

			for (int i = 1; i <= 25; i++)
			{
				_textContents1[i].Text = ini.GetValue(this.Name, "1_" + i.ToString("00"), "");
				_textContents2[i].Text = ini.GetValue(this.Name, "2_" + i.ToString("00"), "");
			}
		}

		/// <summary>
		/// Red marks the current page only when it is 1-20; for pages 21-100 every button shows the
		/// normal colour.
		/// </summary>
		private void setupMemoryDirectButton()
		{
			for (int i = 1; i <= 20; i++)
			{
				_buttonMemoryDirect[i].ForeColor = SystemColors.ControlText;
			}
			if (_newMemoryNum <= 20)
			{
				_buttonMemoryDirect[_newMemoryNum].ForeColor = Color.Red;
			}
		}

		private void saveContentsText()
		{
			string iniPath = _dataPath[_oldMemoryNum];
			AwIni ini = new AwIni(iniPath);

			// At load no page has been shown yet, so nothing is written for page 0.
			if (0 < _oldMemoryNum)
			{
				for (int i = 1; i <= 25; i++)
				{
					ini.WriteValue(this.Name, "1_" + i.ToString("00"), _textContents1[i].Text);
				}
				for (int i = 1; i <= 25; i++)
				{
					ini.WriteValue(this.Name, "2_" + i.ToString("00"), _textContents2[i].Text);
				}
			}
		}

		/// <summary>
		/// Keeps only digits, '#' and '*', in order; e.g. "(03) 1234-5678 ext#9" yields
		/// "0312345678#9", and empty input gives an empty string.
		/// </summary>
		private string getDialText(string srcText)
		{
			string chr = "";
			StringBuilder sb = new StringBuilder();
			for (int i = 0; i <= srcText.Length - 1; i++)
			{
				chr = srcText.Substring(i, 1);
				switch (chr)
				{
					case "1":
					case "2":
					case "3":
					case "4":
					case "5":
					case "6":
					case "7":
					case "8":
					case "9":
					case "0":
					case "#":
					case "*":
						sb.Append(chr);
						break;
				}
			}
			return sb.ToString();
		}

		/// <summary>
		/// Appends one line in the system ANSI code page; any exception is swallowed, so a failed
		/// write is silently dropped.
		/// </summary>
		private void appendLog(string logText)
		{
			StreamWriter sw = null;
			try
			{
				sw = new StreamWriter(_logPath, true, Encoding.Default);
				sw.WriteLine(logText);
				sw.Close();
			}
			catch (Exception)
			{
			}
			sw = null;
			GC.Collect();
		}

		private void FormMain_Load(object sender, EventArgs e)
		{
			int i;
			int dy, posy;
			string value;

			// If the stored key differs, the dialog decides: Yes stores the key so it is not asked
			// again, No continues this session only, and Cancel closes without saving.
			string verKey = _ini.GetValue(this.Name, "LicenseKey", "");
			if (verKey != AppValue.LicenseKey)
			{
				FormDlgLicense dlgForm = new FormDlgLicense(AppValue.LicenseKey);
				DialogResult dlgResult = dlgForm.ShowDialog(this);
				switch (dlgResult)
				{
					case DialogResult.Yes:
						_ini.WriteValue(this.Name, "LicenseKey", AppValue.LicenseKey);
						break;
					case DialogResult.No:
						break;
					case DialogResult.Cancel:
						_directCloseRequested = true;
						Close();
						break;
				}
			}

			if (!Directory.Exists(_dataFolderPath))
			{
				Directory.CreateDirectory(_dataFolderPath);
			}

			if (!File.Exists(_logPath))
			{
				// File.Create returns an open stream, which is closed at once so the log can be
				// reopened for appending.
				File.Create(_logPath).Close();
			}
			GC.Collect();

			_fs.RestoreLocation(this);
			setupArrayValue();
			// Captured before any highlight so it is the regular font; the highlight handlers
			// compare against it by reference.
			_buttonSendFont = buttonSend1.Font;

			// Row pitch is label height + 1: with the designer's 19 px label at Top 26, dy is 20
			// and row 2 starts at 46, so row 25 sits at 506.
			dy = labelContents1_1.Height + 1;
			posy = labelContents1_1.Top + dy;

			// Create dynamic controls for rows 2-25
			for (i = 2; i <= 25; i++)
			{
				TextBox aTextBox;
				Label aLabel;

				// --- Contents1 TextBox (Memo column) ---
				aTextBox = new TextBox();
				aTextBox.Name = "textContents1" + i.ToString();
				aTextBox.BackColor = textContents1_1.BackColor;
				aTextBox.Anchor = textContents1_1.Anchor;
				aTextBox.BorderStyle = textContents1_1.BorderStyle;
				aTextBox.Size = textContents1_1.Size;
				aTextBox.Left = textContents1_1.Left;
				// Text boxes sit 4 px below their label and buttons 1 px below, repeating row 1
				// (label 26, text 30, button 27).
				aTextBox.Top = posy + 4;
				aTextBox.ImeMode = textContents1_1.ImeMode;
				panelContents1.Controls.Add(aTextBox);
				_textContents1[i] = aTextBox;
				_textContents1[i].Enter += new EventHandler(textContents_Enter);
				_textContents1[i].Leave += new EventHandler(textContents_Leave);

				// --- Contents1 Label (Memo column) ---
				aLabel = new Label();
				aLabel.Name = "labelContents1" + i.ToString();
				aLabel.BackColor = labelContents1_1.BackColor;
				aLabel.Anchor = labelContents1_1.Anchor;
				aLabel.Size = labelContents1_1.Size;
				aLabel.Left = labelContents1_1.Left;
				aLabel.Top = posy;
				panelContents1.Controls.Add(aLabel);

				// --- Contents2 TextBox (Data column) ---
				aTextBox = new TextBox();
				aTextBox.Name = "textContents2" + i.ToString();
				aTextBox.BackColor = textContents2_1.BackColor;
				aTextBox.Anchor = textContents2_1.Anchor;
				aTextBox.BorderStyle = textContents2_1.BorderStyle;
				aTextBox.Size = textContents2_1.Size;
				aTextBox.Left = textContents2_1.Left;
				aTextBox.Top = posy + 4;
				aTextBox.ImeMode = textContents2_1.ImeMode;
				panelContents2.Controls.Add(aTextBox);
				_textContents2[i] = aTextBox;
				_textContents2[i].Enter += new EventHandler(textContents_Enter);
				_textContents2[i].Leave += new EventHandler(textContents_Leave);

				// --- Contents2 Label (Data column) ---
				aLabel = new Label();
				aLabel.Name = "labelContents2" + i.ToString();
				aLabel.BackColor = labelContents2_1.BackColor;
				aLabel.Anchor = labelContents2_1.Anchor;
				aLabel.Size = labelContents2_1.Size;
				aLabel.Left = labelContents2_1.Left;
				aLabel.Top = posy;
				panelContents2.Controls.Add(aLabel);

				// --- Send Button ---
				Button aButton;
				aButton = new Button();
				aButton.Name = "buttonSend" + i.ToString();
				aButton.BackColor = buttonSend1.BackColor;
				aButton.Anchor = buttonSend1.Anchor;
				// Every new button shares buttonSend1's Font object, so the reference check
				// against _buttonSendFont identifies an unhighlighted button.
				aButton.Font = buttonSend1.Font;
				aButton.Text = buttonSend1.Text;
				aButton.TabStop = buttonSend1.TabStop;
				aButton.Enabled = buttonSend1.Enabled;
				aButton.Size = buttonSend1.Size;
				aButton.Left = buttonSend1.Left;
				aButton.Top = posy + 1;
				aButton.Cursor = buttonSend1.Cursor;
				aButton.FlatStyle = buttonSend1.FlatStyle;
				panelContents2.Controls.Add(aButton);
				_buttonSend[i] = aButton;
				_buttonSend[i].Enter += new EventHandler(buttonSend_Enter);
				_buttonSend[i].Click += new EventHandler(buttonSend_Click);

				// --- Send Label (display only column) ---
				aLabel = new Label();
				aLabel.Name = "labelSend" + i.ToString();
				aLabel.BackColor = labelSend1.BackColor;
				aLabel.Anchor = labelSend1.Anchor;
				aLabel.Size = labelSend1.Size;
				aLabel.Left = labelSend1.Left;
				aLabel.Top = posy;
				aLabel.Cursor = labelSend1.Cursor;
				panelContents2.Controls.Add(aLabel);

				posy = posy + dy;
			}

			// Create dynamic memory direct-select buttons 2-20
			int posx = buttonMemoryDirect1.Left + 34;
			for (i = 2; i <= 20; i++)
			{
				Button aButton;
				aButton = new Button();
				aButton.Name = "buttonMemoryDirect" + i.ToString();
				aButton.BackColor = buttonMemoryDirect1.BackColor;
				aButton.Font = buttonMemoryDirect1.Font;
				aButton.Text = i.ToString();
				aButton.TabStop = buttonMemoryDirect1.TabStop;
				aButton.Enabled = buttonMemoryDirect1.Enabled;
				aButton.Size = buttonMemoryDirect1.Size;
				aButton.Left = posx;
				aButton.Top = buttonMemoryDirect1.Top;
				aButton.FlatStyle = buttonMemoryDirect1.FlatStyle;
				panelMemoryDirect.Controls.Add(aButton);
				_buttonMemoryDirect[i] = aButton;
				aButton.Click += new EventHandler(buttonMemoryDirect_Click);
				posx = posx + 34;
			}

			// "0" means tone and any other value means pulse; setting Checked fires
			// radioTone_CheckedChanged, which sets _parameterTP.
			value = _ini.GetValue(this.Name, "SignalType", "0");
			if (value == "0")
			{
				radioTone.Checked = true;
			}
			else
			{
				radioPulse.Checked = true;
			}

			// Entry 0 "----" means no port; COM1-COM256 are probed by opening and closing each, so
			// ports that fail to open are left out. A saved PortIndex is a list position, so it
			// can refer to another port if availability has changed.
			comboPort.Items.Clear();
			comboPort.Items.Add("----");
			for (i = 1; i <= 256; i++)
			{
				_comm.PortNumber = i;
				if (_comm.OpenPort() == true)
				{
					comboPort.Items.Add("COM" + i.ToString());
					_comm.ClosePort();
				}
			}
			comboPort.SelectedIndex = 0;

			value = _ini.GetValue(this.Name, "PortIndex", "0");
			// An unparsable or out-of-range saved index raises and is ignored, leaving the earlier
			// selection.
			try
			{
				comboPort.SelectedIndex = int.Parse(value);
			}
			catch (Exception)
			{
			}

			value = _ini.GetValue(this.Name, "ModeIndex", "0");
			try
			{
				comboMode.SelectedIndex = int.Parse(value);
			}
			catch (Exception)
			{
			}

			// The list must exist before MemoryIndex is restored; selecting an index fires
			// comboMemory_SelectedIndexChanged, which loads that page.
			setupComboMemory();

			value = _ini.GetValue(this.Name, "MemoryIndex", "0");
			try
			{
				comboMemory.SelectedIndex = int.Parse(value);
			}
			catch (Exception)
			{
			}

			// The default 150 equals the designer width of the Memo panel.
			value = _ini.GetValue(this.Name, "SplitPosition", "150");
			try
			{
				splitterContents.SplitPosition = int.Parse(value);
			}
			catch (Exception)
			{
			}

			setupContentsText();
		}

		private void FormMain_FormClosing(object sender, FormClosingEventArgs e)
		{
			if (_directCloseRequested)
			{
				return;
			}

			_fs.SaveLocation(this);

			// Closed whether or not a connection is open.
			_comm.ClosePort();

			if (radioTone.Checked)
			{
				_ini.WriteValue(this.Name, "SignalType", "0");
			}
			else
			{
				_ini.WriteValue(this.Name, "SignalType", "1");
			}
			_ini.WriteValue(this.Name, "PortIndex", comboPort.SelectedIndex.ToString());
			_ini.WriteValue(this.Name, "ModeIndex", comboMode.SelectedIndex.ToString());
			_ini.WriteValue(this.Name, "MemoryIndex", comboMemory.SelectedIndex.ToString());
			_ini.WriteValue(this.Name, "SplitPosition", splitterContents.SplitPosition.ToString());

			// Writes the on-screen text to _oldMemoryNum's file, the page currently shown.
			saveContentsText();
		}

		private void menuFileExit_Click(object sender, EventArgs e)
		{
			Close();
		}

		/// <summary>
		/// Only the on-screen boxes are cleared; the page file changes when the page is saved on a
		/// switch or on close.
		/// </summary>
		private void menuToolContentsClear_Click(object sender, EventArgs e)
		{
			DialogResult dr;

			string confirmMsg = "Do you permit clearing the text in the current page?    ";
			dr = MessageBox.Show(confirmMsg, "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Information);
			if (dr == DialogResult.Yes)
			{
				for (int i = 1; i <= 25; i++)
				{
					_textContents1[i].Clear();
					_textContents2[i].Clear();
				}
			}
		}

		private void menuToolLogOpen_Click(object sender, EventArgs e)
		{
			if (!File.Exists(_logPath))
			{
				File.Create(_logPath).Close();
			}
			GC.Collect();

			// Opens the log with whatever program the shell associates with .txt files.
			System.Diagnostics.Process.Start(_logPath);
		}

		private void menuToolLogClear_Click(object sender, EventArgs e)
		{
			DialogResult dr;

			string confirmMsg = "Do you permit clearing the log?    ";
			dr = MessageBox.Show(confirmMsg, "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Information);
			if (dr == DialogResult.Yes)
			{
				// The log is deleted and then recreated empty so later appends and Display Log
				// find a file.
				File.Delete(_logPath);
				GC.Collect();

				if (!File.Exists(_logPath))
				{
					File.Create(_logPath).Close();
				}
				GC.Collect();
			}
		}

		private void menuHelpReadme_Click(object sender, EventArgs e)
		{
			try
			{
				System.Diagnostics.Process.Start(Application.StartupPath + "\\Readme_En.txt");
			}
			catch (Exception)
			{
				string errMsg = "Readme file is not found.    ";
				MessageBox.Show(errMsg, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information);
			}
		}

		private void menuHelpWebsite_Click(object sender, EventArgs e)
		{
			try
			{
				System.Diagnostics.Process.Start("http://www.telsano.com/en/");
			}
			catch (Exception)
			{
			}
		}

		private void menuHelpAbout_Click(object sender, EventArgs e)
		{
			FormDlgAbout dlgForm = new FormDlgAbout();
			dlgForm.ShowDialog(this);
		}

		/// <summary>
		/// Also runs when Open becomes unchecked, so the else branch handles disconnect. The port
		/// number is the text after "COM", e.g. "COM12" gives 12.
		/// </summary>
		private void radioConnectOpen_CheckedChanged(object sender, EventArgs e)
		{
			textDummy.Focus();

			if (radioConnectOpen.Checked)
			{
				Cursor.Current = Cursors.WaitCursor;
				_comm.PortNumber = int.Parse(comboPort.Text.Substring(3));
				bool ret = _comm.OpenPort();
				string errMsg;

				if (ret == false)
				{
					errMsg = "Cannot open the port " + comboPort.Text + ". Please change the port.    ";
					MessageBox.Show(errMsg, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information);
					radioConnectClose.Checked = true;
					return;
				}

				_comm.ClearReadBuffer();
				// Hayes command turning on verbose result codes without suppressing them, so a
				// working modem answers with the text "OK".
				_comm.WriteText("ATV1Q0\r");

				string retData;
				// The wait cursor is saved and reapplied around DoEvents so it stays visible
				// during the one-second blocking wait for the reply.
				Cursor waitCursor = Cursor.Current;
				Application.DoEvents();
				Cursor.Current = waitCursor;
				Thread.Sleep(1000);
				retData = _comm.ReadText();
				if (retData != null && 0 <= retData.IndexOf("OK"))
				{
					// The trailing ';' keeps the modem in command mode after dialing, so each
					// later ATD command from a key or send button adds more digits to the same
					// call.
					_comm.WriteText("ATD" + _parameterTP + ";\r");
					for (int i = 0; i <= 11; i++)
					{
						_buttonNumber[i].Enabled = true;
					}
					for (int i = 1; i <= 25; i++)
					{
						_buttonSend[i].Enabled = true;
					}
				}
				else
				{
					_comm.ClosePort();
					errMsg = "Cannot communicate with the modem.    ";
					MessageBox.Show(errMsg, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information);
					// Unchecking Open re-enters this handler through its else branch, which leaves
					// the keys disabled.
					radioConnectClose.Checked = true;
				}
			}
			else
			{
				// Hangs up with ATH before closing, then disables all keys and send buttons.
				_comm.WriteText("ATH\r");
				_comm.ClosePort();

				for (int i = 0; i <= 11; i++)
				{
					_buttonNumber[i].Enabled = false;
				}
				for (int i = 1; i <= 25; i++)
				{
					_buttonSend[i].Enabled = false;
				}
			}
			Cursor.Current = Cursors.Default;
		}

		/// <summary>
		/// The button's Tag carries its character. Update repaints the pressed button before the
		/// serial write. Tone with mode A and key 5 sends "ATDPT5;\r"; the key is logged even while
		/// disconnected.
		/// </summary>
		private void buttonNumber_Click(object sender, EventArgs e)
		{
			textDummy.Focus();

			Button button = (Button)sender;
			button.Update();

			if (radioConnectOpen.Checked)
			{
				_comm.WriteText("ATD" + _parameterTP + button.Tag.ToString() + ";\r");
			}

			appendLog(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "  " + button.Tag.ToString());
		}

		private void comboPort_SelectedIndexChanged(object sender, EventArgs e)
		{
			bool enabled;
			// Index 0 is the "----" entry, which disables both connect buttons.
			if (0 < comboPort.SelectedIndex)
			{
				enabled = true;
			}
			else
			{
				enabled = false;
			}
			radioConnectOpen.Enabled = enabled;
			radioConnectClose.Enabled = enabled;
		}

		/// <summary>
		/// Also wired to comboMode. Tone gives "PT" for mode index 0 and "T" otherwise; pulse gives
		/// "TP" or "P". With mode 0 both modifiers are sent and the selected one comes last.
		/// </summary>
		private void radioTone_CheckedChanged(object sender, EventArgs e)
		{
			textDummy.Focus();
			if (radioTone.Checked)
			{
				if (comboMode.SelectedIndex == 0)
				{
					_parameterTP = "PT";
				}
				else
				{
					_parameterTP = "T";
				}
			}
			else
			{
				if (comboMode.SelectedIndex == 0)
				{
					_parameterTP = "TP";
				}
				else
				{
					_parameterTP = "P";
				}
			}
		}

		private void comboMemory_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Example switching from page 2 to 5: _newMemoryNum becomes 5, 002.ini is saved,
			// 005.ini is loaded, then _oldMemoryNum becomes 5.
			_newMemoryNum = comboMemory.SelectedIndex + 1;

			// Repaints the closed list before the file work under the wait cursor.
			comboMemory.Update();
			Application.DoEvents();
			Cursor.Current = Cursors.WaitCursor;

			saveContentsText();
			setupContentsText();
			setupMemoryDirectButton();

			Cursor.Current = Cursors.Default;
			_oldMemoryNum = comboMemory.SelectedIndex + 1;
		}

		private void textMemoryEdit_KeyDown(object sender, KeyEventArgs e)
		{
			// Moving focus away fires textMemoryEdit_Leave, which commits the name.
			if (e.KeyCode == Keys.Enter)
			{
				comboMemory.Focus();
			}
		}

		private void textMemoryEdit_KeyPress(object sender, KeyPressEventArgs e)
		{
			// Marks the Enter character handled so it is not processed as typed input; the KeyDown
			// handler above moves the focus.
			if (e.KeyChar == '\r')
			{
				e.Handled = true;
			}
		}

		/// <summary>
		/// Stores the name under "Memory_NNN". Rebuilding the list clears the selection, so it is
		/// set back; that fires comboMemory_SelectedIndexChanged, which saves and reloads the
		/// current page.
		/// </summary>
		private void textMemoryEdit_Leave(object sender, EventArgs e)
		{
			string iniKeyName;
			int page = comboMemory.SelectedIndex + 1;
			iniKeyName = "Memory_" + page.ToString("000");
			_ini.WriteValue(this.Name, iniKeyName, textMemoryEdit.Text);
			int idx = comboMemory.SelectedIndex;
			setupComboMemory();
			comboMemory.SelectedIndex = idx;
			textMemoryEdit.Visible = false;
		}

		private void buttonMemoryEdit_Click(object sender, EventArgs e)
		{
			textMemoryEdit.Visible = true;
			// Drops the "[NNN] " prefix, so "[003] Home" becomes "Home".
			textMemoryEdit.Text = comboMemory.Text.Substring(6);
			textMemoryEdit.Focus();
			textMemoryEdit.SelectAll();
		}

		/// <summary>
		/// Gives the row's send button red bold text. A new bold Font is created on each entry; the
		/// leave handlers dispose it.
		/// </summary>
		private void textContents_Enter(object sender, EventArgs e)
		{
			Font fnt;
			for (int i = 1; i <= 25; i++)
			{
				if (sender == _textContents1[i] || sender == _textContents2[i])
				{
					_buttonSend[i].ForeColor = Color.Red;
					fnt = new Font(_buttonSend[i].Font.Name, _buttonSend[i].Font.Size, FontStyle.Bold);
					_buttonSend[i].Font = fnt;
				}
			}
		}

		/// <summary>
		/// Resets all 25 buttons; any font other than the shared regular one is a bold copy,
		/// disposed once swapped out.
		/// </summary>
		private void textContents_Leave(object sender, EventArgs e)
		{
			Font fnt;
			for (int i = 1; i <= 25; i++)
			{
				_buttonSend[i].ForeColor = SystemColors.ControlText;
				if (_buttonSend[i].Font != _buttonSendFont)
				{
					fnt = _buttonSend[i].Font;
					_buttonSend[i].Font = _buttonSendFont;
					fnt.Dispose();
				}
			}
		}

		/// <summary>
		/// Applies the same highlight when the send button itself receives focus.
		/// </summary>
		private void buttonSend_Enter(object sender, EventArgs e)
		{
			Font fnt;
			for (int i = 1; i <= 25; i++)
			{
				if (sender == _buttonSend[i])
				{
					_buttonSend[i].ForeColor = Color.Red;
					fnt = new Font(_buttonSend[i].Font.Name, _buttonSend[i].Font.Size, FontStyle.Bold);
					_buttonSend[i].Font = fnt;
				}
			}
		}

		/// <summary>
		/// Row 1 is used if no button matches. The row's Data text is filtered, e.g. "03-1234" in
		/// pulse mode B sends "ATDP031234;\r"; it is logged even while disconnected or empty.
		/// </summary>
		private void buttonSend_Click(object sender, EventArgs e)
		{
			Button button = (Button)sender;
			string sendText;
			int lineIndex = 1;

			// Find which button matches
			for (int i = 1; i <= 25; i++)
			{
				if (sender == _buttonSend[i])
				{
					lineIndex = i;
					break;
				}
			}
			textDummy.Focus();

			button.Update();
			sendText = getDialText(_textContents2[lineIndex].Text);

			if (radioConnectOpen.Checked)
			{
				_comm.WriteText("ATD" + _parameterTP + sendText + ";\r");
			}

			appendLog(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "  " + sendText);
		}

		private void buttonMemoryDirect_Click(object sender, EventArgs e)
		{
			Button button = (Button)sender;
			// The button text is its page number, e.g. 7 selects list index 6, and that selection
			// triggers the page switch.
			int page = int.Parse(button.Text);

			comboMemory.SelectedIndex = page - 1;
			textDummy.Focus();
		}

		/// <summary>
		/// Most actions move focus to this box, so leaving it clears send-button highlights the
		/// same way textContents_Leave does.
		/// </summary>
		private void textDummy_Leave(object sender, EventArgs e)
		{
			Font fnt;
			for (int i = 1; i <= 25; i++)
			{
				_buttonSend[i].ForeColor = SystemColors.ControlText;
				if (_buttonSend[i].Font != _buttonSendFont)
				{
					fnt = _buttonSend[i].Font;
					_buttonSend[i].Font = _buttonSendFont;
					fnt.Dispose();
				}
			}
		}
	}
}

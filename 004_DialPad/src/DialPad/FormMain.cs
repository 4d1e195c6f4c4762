/*
 * Runs a single window that drives a modem on a serial port as a phone keypad, and keeps 100 pages
 * of 25 numbered memo and dial-string rows in per-page ini files. Load checks the license, builds
 * the repeated rows and the page buttons from the row-1 and page-1 controls, probes the COM ports
 * and then restores the saved settings and the current page. Opening the connection sends AT
 * commands and enables the keypad and Send buttons; each key or Send click writes an ATD command
 * with the current tone/pulse prefix and appends a timestamped line to a log file. Changing the
 * page saves the rows of the page that was shown, loads the new one and then records it as the
 * page shown, so these steps must stay in that order. Closing writes the settings and the current
 * page back.
 */
using System;
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;
using System.IO;

namespace DialPad
{
	/// <summary>
	/// Dial Pad
	/// </summary>
	public class FormMain : System.Windows.Forms.Form
	{
		private System.Windows.Forms.MainMenu mainMenu1;
		private System.Windows.Forms.Panel panel1;
		private System.Windows.Forms.GroupBox groupBox1;
		private System.Windows.Forms.GroupBox groupBox2;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.Label label4;
		private System.Windows.Forms.Label label5;
		private System.Windows.Forms.Label label6;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.Panel panel2;
		private System.Windows.Forms.Button buttonNumber4;
		private System.Windows.Forms.Button buttonNumber1;
		private System.Windows.Forms.Button buttonNumber5;
		private System.Windows.Forms.Button buttonNumber6;
		private System.Windows.Forms.Button buttonNumber3;
		private System.Windows.Forms.Button buttonNumber7;
		private System.Windows.Forms.Button buttonNumber2;
		private System.Windows.Forms.Button buttonNumber8;
		private System.Windows.Forms.Button buttonNumber0;
		private System.Windows.Forms.Button buttonAsterisk;
		private System.Windows.Forms.Button buttonNumber9;
		private System.Windows.Forms.Button buttonSharp;
		private System.Windows.Forms.ComboBox comboMemory;
		private System.Windows.Forms.TextBox textDummy;
		private System.Windows.Forms.Label label3;
		private System.Windows.Forms.Label label7;
		private System.Windows.Forms.ComboBox comboPort;
		private System.Windows.Forms.ComboBox comboMode;
		private System.Windows.Forms.MenuItem menuFile;
		private System.Windows.Forms.MenuItem menuFileExit;
		private System.Windows.Forms.MenuItem menuHelp;
		private System.Windows.Forms.MenuItem menuHelpReadme;
		private System.Windows.Forms.MenuItem menuHelpAbout;
		private System.Windows.Forms.Panel panelContents1;
		private System.Windows.Forms.Panel panelContents2;
		private System.Windows.Forms.TextBox textContents2_1;
		private System.Windows.Forms.TextBox textContents1_1;
		private System.Windows.Forms.Label labelContents1_1;
		private System.Windows.Forms.Label labelContents2_1;
		private System.Windows.Forms.Button buttonSend1;
		private System.Windows.Forms.Panel panelContents;
		private System.Windows.Forms.Splitter splitterContents;
		private System.Windows.Forms.GroupBox groupBox4;
		private System.Windows.Forms.GroupBox groupBox3;
		private System.Windows.Forms.Button buttonMemoryEdit;
		private System.Windows.Forms.Panel panelMemoryDirect;
		private System.Windows.Forms.Button buttonMemoryDirect1;
		private System.Windows.Forms.MenuItem menuTool;
		private System.Windows.Forms.MenuItem menuToolContentsClear;
		private System.Windows.Forms.MenuItem menuToolLogOpen;
		private System.Windows.Forms.MenuItem menuToolLogClear;
		private System.Windows.Forms.MenuItem menuToolLine1;
		private System.Windows.Forms.RadioButton radioTone;
		private System.Windows.Forms.RadioButton radioPulse;
		private System.Windows.Forms.RadioButton radioConnectOpen;
		private System.Windows.Forms.RadioButton radioConnectClose;
		private System.Windows.Forms.TextBox textMemoryEdit;
		private System.Windows.Forms.MenuItem menuHelpWebsite;
		private System.Windows.Forms.Label labelSend1;
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		// Components
		private Telsano.Comm.AwCommLE _comm = new Telsano.Comm.AwCommLE();
		/// <summary>
		/// Main settings store; every key it reads or writes sits in the section named after the
		/// form.
		/// </summary>
		private Telsano.Setting.AwIni _ini = new Telsano.Setting.AwIni();
		/// <summary>
		/// Saves and restores the window location.
		/// </summary>
		private Telsano.Utility.AwFormSetting _fs = new Telsano.Utility.AwFormSetting();

		// Buttons
		private Button[] _buttonNumber		= new Button[12];
		/// <summary>
		/// Send button per row, indexed 1 to 25; index 0 is left empty so that the index equals the
		/// row number, as in the two text box arrays.
		/// </summary>
		private Button[] _buttonSend		= new Button[26];
		// The regular font that the send buttons share. A highlighted button gets a bold copy of it,
		// which is disposed when the button goes back to this one.
		private Font _buttonSendFont;

		// Text boxes
		private TextBox[] _textContents1	= new TextBox[26];
		/// <summary>
		/// Dial-string column, one box per row indexed 1 to 25; Send reads the same index from
		/// here.
		/// </summary>
		private TextBox[] _textContents2	= new TextBox[26];

		// Buttons
		private Button[] _buttonMemoryDirect = new Button[21];

		// Data folder path
		private string _dataFolderPath		= Application.StartupPath + "\\Data";

		// Data path
		private string[] _dataPath			= new string[101];

		// Number for new memory
		private int _newMemoryNum;

		// Number for old memory
		private int _oldMemoryNum;

		// Log file path
		private string _logPath				= Application.StartupPath + "\\Log.txt";

		// Parameter for TP
		private string _parameterTP			= "PT";

		// Is direct close requested ?
		private bool _directCloseRequested	= false;

		/// <summary>
		/// FormMain constructor.
		/// </summary>
		public FormMain()
		{
			// The control arrays, cloned rows and page paths are filled later in FormMain_Load,
			// not here.
			InitializeComponent();
		}

		/// <summary>
		/// Clean up any resources being used.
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

		/// <summary>
		/// Setup for array value.
		/// </summary>
		private void setupArrayValue()
		{
			// Buttons
			_buttonNumber[0] = this.buttonNumber0;					// 0
			// Index i holds digit key i, then 10 is * and 11 is #; connect and disconnect enable
			// or disable all twelve by index.
			_buttonNumber[1] = this.buttonNumber1;					// 1
			_buttonNumber[2] = this.buttonNumber2;					// 2
			_buttonNumber[3] = this.buttonNumber3;					// 3
			_buttonNumber[4] = this.buttonNumber4;					// 4
			_buttonNumber[5] = this.buttonNumber5;					// 5
			_buttonNumber[6] = this.buttonNumber6;					// 6
			_buttonNumber[7] = this.buttonNumber7;					// 7
			_buttonNumber[8] = this.buttonNumber8;					// 8
			_buttonNumber[9] = this.buttonNumber9;					// 9
			_buttonNumber[10] = this.buttonAsterisk;				// *
			_buttonNumber[11] = this.buttonSharp;					// #

			// And others...
			this._textContents1[1] = this.textContents1_1;
			// Only row 1 and page button 1 come from the designer; rows 2 to 25 and buttons 2 to
			// 20 are added at load time.
			this._textContents2[1] = this.textContents2_1;
			this._buttonSend[1] = this.buttonSend1;
			this._buttonMemoryDirect[1] = this.buttonMemoryDirect1;

			// Page file names are zero padded to three digits, so page 7 maps to Data\007.ini;
			// index 0 stays null.
			for (int page = 1; page <= 100; page++)
				this._dataPath[page] = _dataFolderPath + "\\" + page.ToString("000") + ".ini";
		}

		/// <summary>
		/// Setup for combo box of Memory.
		/// </summary>
		private void setupComboMemory()
		{
			// BeginUpdate and EndUpdate keep the list from redrawing 100 times while it is
			// refilled.
			this.comboMemory.BeginUpdate();
			this.comboMemory.Items.Clear();

			for (int page = 1; page <= 100; page++) {
				// Page 5 uses key Memory_005, and its item reads "[005] " plus the stored name, or
				// "[005] " alone when none is stored; the six-character prefix is cut off again by
				// the Edit button.
				string key = "Memory_" + page.ToString("000");
				string val = this._ini.GetValue(this.Name, key, "");
				this.comboMemory.Items.Add("[" + page.ToString("000") + "] " + val);
			}

			this.comboMemory.EndUpdate();
		}

		/// <summary>
		/// Setup for contents text.
		/// </summary>
		private void setupContentsText()
		{
			// Loads the page in _newMemoryNum, so the caller must set that number first.
			string path = _dataPath[this._newMemoryNum];
			Telsano.Setting.AwIni ini = new Telsano.Setting.AwIni(path);
			// Row keys are 1_01 to 1_25 for the memo column and 2_01 to 2_25 for the dial column,
			// with the form name as section; a missing key yields an empty box.
			for (int line = 1; line <= 25; line++) {
				this._textContents1[line].Text = ini.GetValue(this.Name, "1_" + line.ToString("00"), "");
				this._textContents2[line].Text = ini.GetValue(this.Name, "2_" + line.ToString("00"), "");
			}
		}

		/// <summary>
		/// Setup for memory direct button.
		/// </summary>
		private void setupMemoryDirectButton()
		{
			// All 20 buttons are reset first so that only the current page ends up red.
			for (int page = 1; page <= 20; page++)
				this._buttonMemoryDirect[page].ForeColor = SystemColors.ControlText;

			// Pages 21 to 100 have no direct button, so for them every button stays in the normal
			// color.
			if (this._newMemoryNum <= 20)
				this._buttonMemoryDirect[this._newMemoryNum].ForeColor = Color.Red;
		}

		/// <summary>
		/// Save contents text.
		/// </summary>
		private void saveContentsText()
		{
			// Writes the page that was last loaded, not the one being switched to; the caller
			// updates _oldMemoryNum only after this runs.
			string path = _dataPath[this._oldMemoryNum];
			Telsano.Setting.AwIni ini = new Telsano.Setting.AwIni(path);

			// _oldMemoryNum is 0 until the first page has been loaded, so the very first page
			// change writes nothing.
			if (0 < this._oldMemoryNum) {
				for (int line = 1; line <= 25; line++)
					ini.WriteValue(this.Name, "1_" + line.ToString("00"), this._textContents1[line].Text);
				for (int line = 1; line <= 25; line++)
					ini.WriteValue(this.Name, "2_" + line.ToString("00"), this._textContents2[line].Text);
			}
		}

		/// <summary>
		/// Get dialed text.
		/// </summary>
		/// <param name="srcText">Source text</param>
		/// <returns>Dialed text</returns>
		private string getDialText(string srcText)
		{
			// Set data to hash table.
			if (SharedState.DialTable == null) {
				// Built once and kept in SharedState.DialTable for all later calls; only the twelve
				// keypad characters are keys.
				Hashtable table = new Hashtable(24, 0.5f);
				// The values are indexes; the method only uses whether a character is a key, so a
				// character outside the twelve is dropped.
				table.Add("1", 0);
				table.Add("2", 1);
				table.Add("3", 2);
				table.Add("4", 3);
				table.Add("5", 4);
				table.Add("6", 5);
				table.Add("7", 6);
				table.Add("8", 7);
				table.Add("9", 8);
				table.Add("0", 9);
				table.Add("#", 10);
				table.Add("*", 11);
				SharedState.DialTable = table;
			}

			// For save string
			string chkChr = "";					// Checking character
			// Keeps only the keypad characters, in their order: "03-1234 #5" gives "031234#5", and
			// text with none of them gives an empty string.
			System.Text.StringBuilder bld = new System.Text.StringBuilder();
			for (int idx = 0; idx < srcText.Length; idx++) {
				// Get checking character
				chkChr = srcText.Substring(idx, 1);

				// Setup save text buffer
				object dialIdx = SharedState.DialTable[chkChr];
				// Characters that are not in the table, such as spaces and hyphens, are skipped.
				if (dialIdx == null)
					continue;
				switch ((int)dialIdx) {
					case 0:			// 1
					case 1:			// 2
					case 2:			// 3
					case 3:			// 4
					case 4:			// 5
					case 5:			// 6
					case 6:			// 7
					case 7:			// 8
					case 8:			// 9
					case 9:			// 0
					case 10:		// #
					case 11:		// *
						bld.Append(chkChr);
					break;

					default:
					break;
				}
			}

			// The result is appended directly after ATD and the tone/pulse prefix by
			// buttonSend_Click.
			return bld.ToString();
		}

		/// <summary>
		/// Append log.
		/// </summary>
		/// <param name="logText">Log text</param>
		private void appendLog(string logText)
		{
			// Encoding.Default is the system ANSI code page, so the log file is written in that
			// encoding.
			System.Text.Encoding encoding = System.Text.Encoding.Default;

			// Stream writer
			StreamWriter wr = null;

			// Any error while opening or writing the log is swallowed, so a failed write never
			// stops dialing.
			try {
				// Open stream writer (AppendMode)
				wr = new StreamWriter(this._logPath, true, encoding);

				// Write logText
				wr.WriteLine(logText);

				// Close stream writer
				wr.Close();
			}
			catch {
			}

			// The writer is dropped and a full garbage collection is forced after every log write.
			wr = null;
			GC.Collect();
		}

		/// <summary>
		/// Form load processing.
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void FormMain_Load(object sender, System.EventArgs e)
		{
			// Check license key
			string licenseKey = this._ini.GetValue(this.Name, "LicenseKey", "");
			// The dialog is shown only while the stored key differs from the expected one; after
			// Yes stores it, later starts skip the dialog.
			if (licenseKey != AppValue.LicenseKey) {
				// Create form
				FormDlgLicense frm = new FormDlgLicense(AppValue.LicenseKey);
				// A result other than Yes or Cancel neither stores the key nor closes the form, so
				// the dialog returns on the next start.
				DialogResult res = frm.ShowDialog(this);
				switch (res) {
					case DialogResult.Yes:
						this._ini.WriteValue(this.Name, "LicenseKey", AppValue.LicenseKey);
					break;
					// The flag makes FormMain_Closing return at once, so no settings or page text
					// are written when the license is declined.
					case DialogResult.Cancel:
						this._directCloseRequested = true;
						this.Close();
					break;
				}
			}

			// Create data folder if doesn't exist
			if (!Directory.Exists(this._dataFolderPath))
				Directory.CreateDirectory(this._dataFolderPath);

			// Create a log file
			if (!File.Exists(this._logPath))
				File.Create(this._logPath).Close();
			// The log file is created empty here so that appending and the Display Log menu find
			// it in place.
			GC.Collect();

			// Restore the location of this form
			this._fs.RestoreLocation(this);

			// Setup for array value
			this.setupArrayValue();
			// Every cloned Send button gets this same Font object, so the reference comparison in
			// the Leave handlers tells a plain button from one holding a bold copy.
			this._buttonSendFont = this.buttonSend1.Font;

			// Setup for panel contents
			int rowHeight = this.labelContents1_1.Height + 1;
			// Rows are one label height plus one pixel apart: with a 19-pixel label, row 2 starts
			// at 26 + 20 = 46 and row 25 at 26 + 24 × 20 = 506.
			int rowTop = this.labelContents1_1.Top + rowHeight;
			// Each row copies the look and horizontal place of row 1 and gets its own top.
			for (int line = 2; line <= 25; line++) {
				TextBox tmpTxt;
				Label tmpLbl;
				Button tmpBtn;

				// 1, memo, panelContents1 ------------------
				// Text
				tmpTxt = new TextBox();
				tmpTxt.Name = "textContents1" + line.ToString();
				tmpTxt.BackColor = this.textContents1_1.BackColor;
				tmpTxt.Anchor = this.textContents1_1.Anchor;
				tmpTxt.BorderStyle = this.textContents1_1.BorderStyle;
				tmpTxt.Size = this.textContents1_1.Size;
				tmpTxt.Left = this.textContents1_1.Left;
				// The offset of 4 matches row 1, whose text box sits at 30 under a label at 26.
				tmpTxt.Top = rowTop + 4;
				tmpTxt.ImeMode = this.textContents1_1.ImeMode;
				this.panelContents1.Controls.Add(tmpTxt);
				this._textContents1[line] = tmpTxt;
				this._textContents1[line].Enter += new System.EventHandler(this.textContents_Enter);
				this._textContents1[line].Leave += new System.EventHandler(this.textContents_Leave);
				// Label
				tmpLbl = new Label();
				tmpLbl.Name = "labelContents1" + line.ToString();
				tmpLbl.BackColor = this.labelContents1_1.BackColor;
				tmpLbl.Anchor = this.labelContents1_1.Anchor;
				tmpLbl.Size = this.labelContents1_1.Size;
				tmpLbl.Left = this.labelContents1_1.Left;
				tmpLbl.Top = rowTop;
				this.panelContents1.Controls.Add(tmpLbl);

				// 2, dial data, panel contents2 ------------
				// Text
				tmpTxt = new TextBox();
				tmpTxt.Name = "textContents2" + line.ToString();
				tmpTxt.BackColor = this.textContents2_1.BackColor;
				tmpTxt.Anchor = this.textContents2_1.Anchor;
				tmpTxt.BorderStyle = this.textContents2_1.BorderStyle;
				tmpTxt.Size = this.textContents2_1.Size;
				tmpTxt.Left = this.textContents2_1.Left;
				tmpTxt.Top = rowTop + 4;
				tmpTxt.ImeMode = this.textContents2_1.ImeMode;
				this.panelContents2.Controls.Add(tmpTxt);
				this._textContents2[line] = tmpTxt;
				this._textContents2[line].Enter += new System.EventHandler(this.textContents_Enter);
				this._textContents2[line].Leave += new System.EventHandler(this.textContents_Leave);
				// Label
				tmpLbl = new Label();
				tmpLbl.Name = "labelContents2" + line.ToString();
				tmpLbl.BackColor = this.labelContents2_1.BackColor;
				tmpLbl.Anchor = this.labelContents2_1.Anchor;
				tmpLbl.Size = this.labelContents2_1.Size;
				tmpLbl.Left = this.labelContents2_1.Left;
				tmpLbl.Top = rowTop;
				this.panelContents2.Controls.Add(tmpLbl);
				// Button (Send)
				tmpBtn = new Button();
				tmpBtn.Name = "buttonSend" + line.ToString();
				tmpBtn.BackColor = this.buttonSend1.BackColor;
				tmpBtn.Anchor = this.buttonSend1.Anchor;
				tmpBtn.Font = this.buttonSend1.Font;
				tmpBtn.Text = this.buttonSend1.Text;
				tmpBtn.TabStop = this.buttonSend1.TabStop;
				tmpBtn.Enabled = this.buttonSend1.Enabled;
				tmpBtn.Size = this.buttonSend1.Size;
				tmpBtn.Left = this.buttonSend1.Left;
				// One pixel below the row label, as buttonSend1 sits at 27 under its label at 26.
				tmpBtn.Top = rowTop + 1;
				tmpBtn.Cursor = this.buttonSend1.Cursor;
				tmpBtn.FlatStyle = this.buttonSend1.FlatStyle;
				this.panelContents2.Controls.Add(tmpBtn);
				this._buttonSend[line] = tmpBtn;
				this._buttonSend[line].Enter += new System.EventHandler(this.buttonSend_Enter);
				this._buttonSend[line].Click += new System.EventHandler(this.buttonSend_Click);
				// Label
				tmpLbl = new Label();
				tmpLbl.Name = "labelSend" + line.ToString();
				tmpLbl.BackColor = this.labelSend1.BackColor;
				tmpLbl.Anchor = this.labelSend1.Anchor;
				tmpLbl.Size = this.labelSend1.Size;
				tmpLbl.Left = this.labelSend1.Left;
				tmpLbl.Top = rowTop;
				tmpLbl.Cursor = this.labelSend1.Cursor;
				this.panelContents2.Controls.Add(tmpLbl);

				// And others...
				rowTop += rowHeight;
			}

			// Setup for panel memory direct
			int btnLeft;
			// Buttons are 34 pixels apart starting from button 1 at 11, so button 2 lands at 45
			// and button 20 at 11 + 19 × 34 = 657.
			btnLeft = this.buttonMemoryDirect1.Left + 34;
			// Each button's caption is its page number, which buttonMemoryDirect_Click parses to
			// choose the page.
			for (int page = 2; page <= 20; page++) {
				Button tmpBtn = new Button();
				tmpBtn.Name = "buttonMemoryDirect" + page.ToString();
				tmpBtn.BackColor = this.buttonMemoryDirect1.BackColor;
				tmpBtn.Font = this.buttonMemoryDirect1.Font;
				tmpBtn.Text = page.ToString();
				tmpBtn.TabStop = this.buttonMemoryDirect1.TabStop;
				tmpBtn.Enabled = this.buttonMemoryDirect1.Enabled;
				tmpBtn.Size = this.buttonMemoryDirect1.Size;
				tmpBtn.Left = btnLeft;
				tmpBtn.Top = this.buttonMemoryDirect1.Top;
				tmpBtn.FlatStyle = this.buttonMemoryDirect1.FlatStyle;
				this.panelMemoryDirect.Controls.Add(tmpBtn);
				this._buttonMemoryDirect[page] = tmpBtn;
				this._buttonMemoryDirect[page].Click += new System.EventHandler(this.buttonMemoryDirect_Click);

				btnLeft += 34;
			}

			// Signal type
			string strSignalType = this._ini.GetValue(this.Name, "SignalType", "0");
			// "0" means tone; any other stored value selects pulse.
			if (strSignalType == "0")
				this.radioTone.Checked = true;
			else
				this.radioPulse.Checked = true;

			// Port
			this.comboPort.Items.Clear();
			// Index 0 is a placeholder with no port, and comboPort_SelectedIndexChanged keeps
			// Connect disabled while it is chosen.
			this.comboPort.Items.Add("----");
			// A port is listed only if it opens right now, and it is closed again at once; ports
			// in use elsewhere are therefore left out.
			for (int port = 1; port <= 256; port++) {
				this._comm.PortNumber = port;
				if (this._comm.OpenPort()) {
					this.comboPort.Items.Add("COM" + port.ToString());
					this._comm.ClosePort();
				}
			}
			// The placeholder is selected first so that the Connect state is set even when the
			// stored index cannot be applied.
			this.comboPort.SelectedIndex = 0;
			string strIndex = this._ini.GetValue(this.Name, "PortIndex", "0");
			// The position in the list is stored, not the port name; a non-numeric or out-of-range
			// value throws and leaves the placeholder selected.
			try {
				this.comboPort.SelectedIndex = Int32.Parse(strIndex);
			}
			catch {
			}

			// Mode
			strIndex = this._ini.GetValue(this.Name, "ModeIndex", "0");
			try {
				this.comboMode.SelectedIndex = Int32.Parse(strIndex);
			}
			catch {
			}

			// Memory
			this.setupComboMemory();
			// Selecting the stored page fires comboMemory_SelectedIndexChanged, which loads that
			// page and highlights its direct button.
			strIndex = this._ini.GetValue(this.Name, "MemoryIndex", "0");
			try {
				this.comboMemory.SelectedIndex = Int32.Parse(strIndex);
			}
			catch {
			}

			// Splitter position
			strIndex = this._ini.GetValue(this.Name, "SplitPosition", "150");
			// Defaults to 150, which matches the designer width of the memo column.
			try {
				this.splitterContents.SplitPosition = Int32.Parse(strIndex);
			}
			catch {
			}

			// setup for text box of contents
			this.setupContentsText();
		}

		/// <summary>
		/// Form closing processing.
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void FormMain_Closing(object sender, CancelEventArgs e)
		{
			// Set only when the license dialog was cancelled during load.
			if (this._directCloseRequested)
				return;

			// Save the location of this form
			this._fs.SaveLocation(this);

			// Close port
			this._comm.ClosePort();

			// Save the values
			if (this.radioTone.Checked)
				this._ini.WriteValue(this.Name, "SignalType", "0");
			else
				this._ini.WriteValue(this.Name, "SignalType", "1");

			// Indexes are stored as text and parsed back on the next load.
			this._ini.WriteValue(this.Name, "PortIndex", this.comboPort.SelectedIndex.ToString());
			this._ini.WriteValue(this.Name, "ModeIndex", this.comboMode.SelectedIndex.ToString());
			this._ini.WriteValue(this.Name, "MemoryIndex", this.comboMemory.SelectedIndex.ToString());
			// _oldMemoryNum equals the page on screen by now, so this writes the rows being shown.
			this._ini.WriteValue(this.Name, "SplitPosition", this.splitterContents.SplitPosition.ToString());

			// Save contents text
			this.saveContentsText();
		}

		/// <summary>
		/// [menu] File - Exit
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void menuFileExit_Click(object sender, System.EventArgs e)
		{
			// Close form
			this.Close();
		}

		/// <summary>
		/// [menu] Tool - Clear Current Page Text
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void menuToolContentsClear_Click(object sender, System.EventArgs e)
		{
			// Empties only the text boxes of the shown page; the page file is rewritten with the
			// empty rows at the next page change or on close.
			string msg = "Do you permit clearing the text in the current page?    ";
			DialogResult res = MessageBox.Show(msg, "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Information);
			if (res == DialogResult.Yes) {
				// Rows 1 to 25 are cleared; array index 0 holds no box.
				for (int line = 1; line <= 25; line++) {
					this._textContents1[line].Clear();
					this._textContents2[line].Clear();
				}
			}
		}

		/// <summary>
		/// [menu] Tool - Display Log
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void menuToolLogOpen_Click(object sender, System.EventArgs e)
		{
			// Create a log file
			if (!File.Exists(this._logPath))
				File.Create(this._logPath).Close();
			// Creating the file first means the default viewer is started on an existing file
			// rather than failing.
			GC.Collect();

			// Open log
			System.Diagnostics.Process.Start(this._logPath);
		}

		/// <summary>
		/// [menu] Tool - Clear Log
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void menuToolLogClear_Click(object sender, System.EventArgs e)
		{
			// The log is deleted and then recreated empty so that later appends and Display Log
			// still find a file.
			string msg = "Do you permit clearing the log?    ";
			DialogResult res = MessageBox.Show(msg, "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Information);
			if (res == DialogResult.Yes) {
				// Delete a log file
				File.Delete(this._logPath);
				GC.Collect();

				// Create a log file
				if (!File.Exists(this._logPath))
					File.Create(this._logPath).Close();
				GC.Collect();
			}
		}

		/// <summary>
		/// [menu] Help - Readme
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void menuHelpReadme_Click(object sender, System.EventArgs e)
		{
			// A missing readme makes Process.Start throw, which is shown as the message below.
			try {
				System.Diagnostics.Process.Start(Application.StartupPath + "\\Readme_En.txt");
			}
			catch {
				string msg = "Readme file is not found.    ";
				MessageBox.Show(msg, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information);
			}
		}

		/// <summary>
		/// [menu] Help - Website
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void menuHelpWebsite_Click(object sender, System.EventArgs e)
		{
			// Errors while starting the browser are ignored.
			try {
				System.Diagnostics.Process.Start("http://www.vendor.example/en/");
			}
			catch {
			}
		}

		/// <summary>
		/// [menu] Help - About
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void menuHelpAbout_Click(object sender, System.EventArgs e)
		{
			// Create form
			FormDlgAbout frm = new FormDlgAbout();
			// Modal, so the main window waits until the About box closes.
			frm.ShowDialog(this);
		}

		/// <summary>
		/// [RadioButton] Connect - Open
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void radioConnectOpen_CheckedChanged(object sender, System.EventArgs e)
		{
			// Dummy focus
			this.textDummy.Focus();

			// This handler runs on both Open and Close because they are one radio group, and
			// Checked tells which one was chosen.
			if (this.radioConnectOpen.Checked) {
				Cursor.Current = Cursors.WaitCursor;

				// Open port
				this._comm.PortNumber = Int32.Parse(this.comboPort.Text.Substring(3));
				// The port number is taken from the item text after "COM", so "COM7" gives 7; Open
				// is only enabled while a real port is selected.
				bool res = this._comm.OpenPort();
				if (!res) {
					// Process when can't open port.
					string msg = "Cannot open the port " + this.comboPort.Text + ". Please change the port.    ";
					MessageBox.Show(msg, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information);
					this.radioConnectClose.Checked = true;
					return;
				}
				// Clearing first leaves only the modem's answer to the next command in the buffer.
				this._comm.ClearReadBuffer();

				// Send 'ATV1Q0'
				this._comm.WriteText("ATV1Q0\r");

				// Wait
				Cursor waitCursor = Cursor.Current;
				// DoEvents lets the window repaint, and then the wait cursor is put back before
				// the one-second sleep.
				Application.DoEvents();
				Cursor.Current = waitCursor;
				System.Threading.Thread.Sleep(1000);

				// Read string
				string response = this._comm.ReadText();
				// ATV1Q0 asks the modem for verbose result codes; an answer without "OK" counts as
				// no modem on the port.
				if ((response != null) && (0 <= response.IndexOf("OK"))) {
					// Response is OK
					this._comm.WriteText("ATD" + this._parameterTP + ";\r");

					// ATD with the prefix and no digits takes the line off hook, and the trailing
					// semicolon keeps the modem in command mode so that later ATD commands can add
					// digits.
					for (int idx = 0; idx <= 11; idx++)
						this._buttonNumber[idx].Enabled = true;
					for (int line = 1; line <= 25; line++)
						this._buttonSend[line].Enabled = true;
				}
				else {
					// Process when can't communicate with the modem.
					this._comm.ClosePort();
					string msg = "Cannot communicate with the modem.    ";
					MessageBox.Show(msg, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information);
					this.radioConnectClose.Checked = true;
				}
			}
			else {
				// Close port
				this._comm.WriteText("ATH\r");
				// ATH hangs up before the port is closed.
				this._comm.ClosePort();

				// The keypad and Send buttons are usable only while connected.
				for (int idx = 0; idx <= 11; idx++)
					this._buttonNumber[idx].Enabled = false;
				for (int line = 1; line <= 25; line++)
					this._buttonSend[line].Enabled = false;
			}

			Cursor.Current = Cursors.Default;
		}

		/// <summary>
		/// [Button] Number
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void buttonNumber_Click(object sender, System.EventArgs e)
		{
			// Dummy focus
			this.textDummy.Focus();

			// Update repaints the button at once, before the modem write.
			Button button = (Button)sender;
			button.Update();

			// Send command
			if (this.radioConnectOpen.Checked)
				this._comm.WriteText("ATD" + this._parameterTP + button.Tag.ToString() + ";\r");

			// Append log
			this.appendLog(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "  " + button.Tag.ToString());
		}

		/// <summary>
		/// [ComboBox] Port
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void comboPort_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			bool enabled;
			// Index 0 is the "----" placeholder, and an empty list gives -1, so both disable
			// Connect.
			if (0 < this.comboPort.SelectedIndex)
				enabled = true;
			else
				enabled = false;

			this.radioConnectOpen.Enabled = enabled;
			this.radioConnectClose.Enabled = enabled;
		}

		/// <summary>
		/// [RadioButton] Tone
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void radioTone_CheckedChanged(object sender, System.EventArgs e)
		{
			// Dummy focus
			this.textDummy.Focus();

			// Also runs for the Mode combo. Tone gives "PT" in mode A and "T" in mode B; pulse
			// gives "TP" in mode A and "P" in mode B, and that text follows ATD in every dial
			// command.
			if (this.radioTone.Checked) {
				if (this.comboMode.SelectedIndex == 0)
					this._parameterTP = "PT";
				else
					this._parameterTP = "T";
			}
			else {
				// radioPulse has no handler of its own; unchecking Tone runs this branch.
				if (this.comboMode.SelectedIndex == 0)
					this._parameterTP = "TP";
				else
					this._parameterTP = "P";
			}
		}

		/// <summary>
		/// [ComboBox] Memory
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void comboMemory_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// New memory number
			this._newMemoryNum = this.comboMemory.SelectedIndex + 1;

			// Wait
			this.comboMemory.Update();
			// DoEvents lets the closed list repaint before the page files are read and written.
			Application.DoEvents();
			Cursor.Current = Cursors.WaitCursor;

			// Save contents text
			this.saveContentsText();

			// Setup contents text
			this.setupContentsText();

			// Setup memory direct button
			this.setupMemoryDirectButton();

			Cursor.Current = Cursors.Default;

			// Old memory number
			this._oldMemoryNum = this.comboMemory.SelectedIndex + 1;
		}

		/// <summary>
		/// [TextBox] MemoryEdit - KeyDown
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void textMemoryEdit_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			// Moving focus away fires textMemoryEdit_Leave, which stores the new name.
			if (e.KeyCode == Keys.Enter) {
				// Setup
				this.comboMemory.Focus();
			}
		}

		/// <summary>
		/// [TextBox] MemoryEdit - KeyPress
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void textMemoryEdit_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			// The carriage return is marked handled so that it is not processed as typed text.
			if (e.KeyChar == '\r')
				e.Handled = true;
		}

		/// <summary>
		/// [TextBox] MemoryEdit - Leave
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void textMemoryEdit_Leave(object sender, System.EventArgs e)
		{
			// Write to ini file
			int page = this.comboMemory.SelectedIndex + 1;
			// Stored under the same Memory_NNN key that setupComboMemory reads.
			string key = "Memory_" + page.ToString("000");
			this._ini.WriteValue(this.Name, key, this.textMemoryEdit.Text);

			// Setup for combo box of Memory
			int idx = this.comboMemory.SelectedIndex;
			// The list is rebuilt to show the new name, and then the same page is selected again.
			this.setupComboMemory();
			this.comboMemory.SelectedIndex = idx;

			// Setup for text box of memory edit
			this.textMemoryEdit.Visible = false;
		}

		/// <summary>
		/// [Button] MemoryEdit
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void buttonMemoryEdit_Click(object sender, System.EventArgs e)
		{
			// The edit box sits over the combo and is hidden again in its Leave handler.
			this.textMemoryEdit.Visible= true;
			// Removes the six-character "[NNN] " prefix, so "[012] Office" gives "Office".
			this.textMemoryEdit.Text = this.comboMemory.Text.Substring(6);
			this.textMemoryEdit.Focus();
			this.textMemoryEdit.SelectAll();
		}

		/// <summary>
		/// [TextBox] Contents - Enter
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void textContents_Enter(object sender, System.EventArgs e)
		{
			// Only the row whose memo or dial box got focus is marked red and bold.
			for (int line = 1; line <= 25; line++) {
				if (sender == this._textContents1[line] || sender == this._textContents2[line]) {
					this._buttonSend[line].ForeColor = Color.Red;
					// The new bold Font is owned by the button until a Leave handler disposes it
					// and restores the shared font.
					Font fnt = new Font(this._buttonSend[line].Font.Name, this._buttonSend[line].Font.Size, FontStyle.Bold);
					this._buttonSend[line].Font = fnt;
				}
			}
		}

		/// <summary>
		/// [TextBox] Contents - Leave
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void textContents_Leave(object sender, System.EventArgs e)
		{
			// Resets all 25 rows, not only the one being left.
			for (int line = 1; line <= 25; line++) {
				this._buttonSend[line].ForeColor = SystemColors.ControlText;
				// A Font that is not the shared one can only be a bold copy made by an Enter
				// handler, so it is disposed here.
				if (this._buttonSend[line].Font != this._buttonSendFont) {
					Font fnt = this._buttonSend[line].Font;
					this._buttonSend[line].Font = this._buttonSendFont;
					fnt.Dispose();
				}
			}
		}

		/// <summary>
		/// [Button] Send - Enter
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void buttonSend_Enter(object sender, System.EventArgs e)
		{
			// Marks the Send button in red and bold like textContents_Enter; the Leave of
			// textDummy undoes it.
			for (int line = 1; line <= 25; line++) {
				if (sender == this._buttonSend[line]) {
					this._buttonSend[line].ForeColor = Color.Red;
					Font fnt = new Font(this._buttonSend[line].Font.Name, this._buttonSend[line].Font.Size, FontStyle.Bold);
					this._buttonSend[line].Font = fnt;
				}
			}
		}

		/// <summary>
		/// [Button] Send - Click
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void buttonSend_Click(object sender, System.EventArgs e)
		{
			Button button = (Button)sender;
			string dialText;
			// Defaults to row 1 if the sender is not in the array.
			int btnIdx = 1;

			// Dummy focus
			this.textDummy.Focus();
			button.Update();

			// Get line
			for (int line = 1; line <= 25; line++) {
				// The row is found by matching the button reference, as the cloned buttons carry
				// no row index of their own.
				if (button == this._buttonSend[line]) {
					btnIdx = line;
					break;
				}
			}

			// Get dialed text
			dialText = this.getDialText(this._textContents2[btnIdx].Text);

			// Send command
			if (this.radioConnectOpen.Checked)
				this._comm.WriteText("ATD" + this._parameterTP + dialText + ";\r");

			// Append log
			this.appendLog(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "  " + dialText);
		}

		/// <summary>
		/// [Button] MemoryDirect
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void buttonMemoryDirect_Click(object sender, System.EventArgs e)
		{
			// The direct button's caption is its page number, so button 7 selects combo index 6,
			// which is page 7.
			Button button = (Button)sender;
			// Setting the index fires comboMemory_SelectedIndexChanged, which saves the page shown
			// and loads the chosen one.
			int page = Int32.Parse(button.Text);
			this.comboMemory.SelectedIndex = page - 1;
			this.textDummy.Focus();
		}

		/// <summary>
		/// [TextBox] Dummy - Leave
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void textDummy_Leave(object sender, System.EventArgs e)
		{
			// Handlers move focus to textDummy, so when focus moves on from it, any red bold Send
			// button is returned to normal here.
			for (int line = 1; line <= 25; line++) {
				this._buttonSend[line].ForeColor = SystemColors.ControlText;
				if (this._buttonSend[line].Font != this._buttonSendFont) {
					Font fnt = this._buttonSend[line].Font;
					this._buttonSend[line].Font = this._buttonSendFont;
					fnt.Dispose();
				}
			}
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(FormMain));
			this.mainMenu1 = new System.Windows.Forms.MainMenu();
			this.menuFile = new System.Windows.Forms.MenuItem();
			this.menuFileExit = new System.Windows.Forms.MenuItem();
			this.menuTool = new System.Windows.Forms.MenuItem();
			this.menuToolContentsClear = new System.Windows.Forms.MenuItem();
			this.menuToolLine1 = new System.Windows.Forms.MenuItem();
			this.menuToolLogOpen = new System.Windows.Forms.MenuItem();
			this.menuToolLogClear = new System.Windows.Forms.MenuItem();
			this.menuHelp = new System.Windows.Forms.MenuItem();
			this.menuHelpReadme = new System.Windows.Forms.MenuItem();
			this.menuHelpWebsite = new System.Windows.Forms.MenuItem();
			this.menuHelpAbout = new System.Windows.Forms.MenuItem();
			this.panel1 = new System.Windows.Forms.Panel();
			this.groupBox2 = new System.Windows.Forms.GroupBox();
			this.radioTone = new System.Windows.Forms.RadioButton();
			this.radioPulse = new System.Windows.Forms.RadioButton();
			this.groupBox1 = new System.Windows.Forms.GroupBox();
			this.panel2 = new System.Windows.Forms.Panel();
			this.radioConnectOpen = new System.Windows.Forms.RadioButton();
			this.radioConnectClose = new System.Windows.Forms.RadioButton();
			this.buttonNumber4 = new System.Windows.Forms.Button();
			this.buttonNumber1 = new System.Windows.Forms.Button();
			this.buttonNumber5 = new System.Windows.Forms.Button();
			this.buttonNumber6 = new System.Windows.Forms.Button();
			this.buttonNumber3 = new System.Windows.Forms.Button();
			this.buttonNumber7 = new System.Windows.Forms.Button();
			this.buttonNumber2 = new System.Windows.Forms.Button();
			this.buttonNumber8 = new System.Windows.Forms.Button();
			this.buttonNumber0 = new System.Windows.Forms.Button();
			this.buttonAsterisk = new System.Windows.Forms.Button();
			this.buttonNumber9 = new System.Windows.Forms.Button();
			this.buttonSharp = new System.Windows.Forms.Button();
			this.label1 = new System.Windows.Forms.Label();
			this.groupBox4 = new System.Windows.Forms.GroupBox();
			this.panelMemoryDirect = new System.Windows.Forms.Panel();
			this.buttonMemoryDirect1 = new System.Windows.Forms.Button();
			this.textMemoryEdit = new System.Windows.Forms.TextBox();
			this.buttonMemoryEdit = new System.Windows.Forms.Button();
			this.panelContents = new System.Windows.Forms.Panel();
			this.panelContents2 = new System.Windows.Forms.Panel();
			this.textContents2_1 = new System.Windows.Forms.TextBox();
			this.label5 = new System.Windows.Forms.Label();
			this.label6 = new System.Windows.Forms.Label();
			this.buttonSend1 = new System.Windows.Forms.Button();
			this.labelContents2_1 = new System.Windows.Forms.Label();
			this.labelSend1 = new System.Windows.Forms.Label();
			this.splitterContents = new System.Windows.Forms.Splitter();
			this.panelContents1 = new System.Windows.Forms.Panel();
			this.textContents1_1 = new System.Windows.Forms.TextBox();
			this.label4 = new System.Windows.Forms.Label();
			this.labelContents1_1 = new System.Windows.Forms.Label();
			this.comboMemory = new System.Windows.Forms.ComboBox();
			this.label2 = new System.Windows.Forms.Label();
			this.textDummy = new System.Windows.Forms.TextBox();
			this.groupBox3 = new System.Windows.Forms.GroupBox();
			this.comboPort = new System.Windows.Forms.ComboBox();
			this.comboMode = new System.Windows.Forms.ComboBox();
			this.label3 = new System.Windows.Forms.Label();
			this.label7 = new System.Windows.Forms.Label();
			this.panel1.SuspendLayout();
			this.groupBox2.SuspendLayout();
			this.groupBox1.SuspendLayout();
			this.panel2.SuspendLayout();
			this.groupBox4.SuspendLayout();
			this.panelMemoryDirect.SuspendLayout();
			this.panelContents.SuspendLayout();
			this.panelContents2.SuspendLayout();
			this.panelContents1.SuspendLayout();
			this.groupBox3.SuspendLayout();
			this.SuspendLayout();
			// 
			// mainMenu1
			// 
			this.mainMenu1.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
																					  this.menuFile,
																					  this.menuTool,
																					  this.menuHelp});
			// 
			// menuFile
			// 
			this.menuFile.Index = 0;
			this.menuFile.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
																					 this.menuFileExit});
			this.menuFile.Text = "&File";
			// 
			// menuFileExit
			// 
			this.menuFileExit.Index = 0;
			this.menuFileExit.Text = "E&xit";
			this.menuFileExit.Click += new System.EventHandler(this.menuFileExit_Click);
			// 
			// menuTool
			// 
			this.menuTool.Index = 1;
			this.menuTool.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
																					 this.menuToolContentsClear,
																					 this.menuToolLine1,
																					 this.menuToolLogOpen,
																					 this.menuToolLogClear});
			this.menuTool.Text = "&Tools";
			// 
			// menuToolContentsClear
			// 
			this.menuToolContentsClear.Index = 0;
			this.menuToolContentsClear.Text = "&Clear Current Page Text";
			this.menuToolContentsClear.Click += new System.EventHandler(this.menuToolContentsClear_Click);
			// 
			// menuToolLine1
			// 
			this.menuToolLine1.Index = 1;
			this.menuToolLine1.Text = "-";
			// 
			// menuToolLogOpen
			// 
			this.menuToolLogOpen.Index = 2;
			this.menuToolLogOpen.Text = "&Display Log";
			this.menuToolLogOpen.Click += new System.EventHandler(this.menuToolLogOpen_Click);
			// 
			// menuToolLogClear
			// 
			this.menuToolLogClear.Index = 3;
			this.menuToolLogClear.Text = "Clear &Log";
			this.menuToolLogClear.Click += new System.EventHandler(this.menuToolLogClear_Click);
			// 
			// menuHelp
			// 
			this.menuHelp.Index = 2;
			this.menuHelp.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
																					  this.menuHelpReadme,
																					  this.menuHelpWebsite,
																					  this.menuHelpAbout});
			this.menuHelp.Text = "&Help";
			// 
			// menuHelpReadme
			// 
			this.menuHelpReadme.Index = 0;
			this.menuHelpReadme.Text = "&Readme";
			this.menuHelpReadme.Click += new System.EventHandler(this.menuHelpReadme_Click);
			// 
			// menuHelpWebsite
			// 
			this.menuHelpWebsite.Index = 1;
			this.menuHelpWebsite.Text = "Web&site";
			this.menuHelpWebsite.Click += new System.EventHandler(this.menuHelpWebsite_Click);
			// 
			// menuHelpAbout
			// 
			this.menuHelpAbout.Index = 2;
			this.menuHelpAbout.Text = "&About";
			this.menuHelpAbout.Click += new System.EventHandler(this.menuHelpAbout_Click);
			// 
			// panel1
			// 
			this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.panel1.Controls.AddRange(new System.Windows.Forms.Control[] {
																				 this.groupBox2,
																				 this.groupBox1,
																				 this.groupBox4,
																				 this.textDummy,
																				 this.groupBox3});
			this.panel1.Name = "panel1";
			this.panel1.Size = new System.Drawing.Size(894, 651);
			this.panel1.TabIndex = 1;
			// 
			// groupBox2
			// 
			this.groupBox2.Controls.AddRange(new System.Windows.Forms.Control[] {
																					this.radioTone,
																					this.radioPulse});
			this.groupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.groupBox2.Location = new System.Drawing.Point(10, 245);
			this.groupBox2.Name = "groupBox2";
			this.groupBox2.Size = new System.Drawing.Size(142, 50);
			this.groupBox2.TabIndex = 1;
			this.groupBox2.TabStop = false;
			// 
			// radioTone
			// 
			this.radioTone.Appearance = System.Windows.Forms.Appearance.Button;
			this.radioTone.Checked = true;
			this.radioTone.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.radioTone.Location = new System.Drawing.Point(15, 15);
			this.radioTone.Name = "radioTone";
			this.radioTone.Size = new System.Drawing.Size(53, 24);
			this.radioTone.TabIndex = 0;
			this.radioTone.TabStop = true;
			this.radioTone.Text = "Tone";
			this.radioTone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.radioTone.CheckedChanged += new System.EventHandler(this.radioTone_CheckedChanged);
			// 
			// radioPulse
			// 
			this.radioPulse.Appearance = System.Windows.Forms.Appearance.Button;
			this.radioPulse.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.radioPulse.Location = new System.Drawing.Point(75, 15);
			this.radioPulse.Name = "radioPulse";
			this.radioPulse.Size = new System.Drawing.Size(53, 24);
			this.radioPulse.TabIndex = 1;
			this.radioPulse.TabStop = true;
			this.radioPulse.Text = "Pulse";
			this.radioPulse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// groupBox1
			// 
			this.groupBox1.Controls.AddRange(new System.Windows.Forms.Control[] {
																					this.panel2,
																					this.buttonNumber4,
																					this.buttonNumber1,
																					this.buttonNumber5,
																					this.buttonNumber6,
																					this.buttonNumber3,
																					this.buttonNumber7,
																					this.buttonNumber2,
																					this.buttonNumber8,
																					this.buttonNumber0,
																					this.buttonAsterisk,
																					this.buttonNumber9,
																					this.buttonSharp,
																					this.label1});
			this.groupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.groupBox1.Location = new System.Drawing.Point(10, 5);
			this.groupBox1.Name = "groupBox1";
			this.groupBox1.Size = new System.Drawing.Size(142, 235);
			this.groupBox1.TabIndex = 0;
			this.groupBox1.TabStop = false;
			// 
			// panel2
			// 
			this.panel2.Controls.AddRange(new System.Windows.Forms.Control[] {
																				 this.radioConnectOpen,
																				 this.radioConnectClose});
			this.panel2.Location = new System.Drawing.Point(5, 10);
			this.panel2.Name = "panel2";
			this.panel2.Size = new System.Drawing.Size(132, 48);
			this.panel2.TabIndex = 0;
			// 
			// radioConnectOpen
			// 
			this.radioConnectOpen.Appearance = System.Windows.Forms.Appearance.Button;
			this.radioConnectOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.radioConnectOpen.Image = ((System.Drawing.Bitmap)(resources.GetObject("radioConnectOpen.Image")));
			this.radioConnectOpen.Location = new System.Drawing.Point(10, 10);
			this.radioConnectOpen.Name = "radioConnectOpen";
			this.radioConnectOpen.Size = new System.Drawing.Size(32, 32);
			this.radioConnectOpen.TabIndex = 0;
			this.radioConnectOpen.TabStop = true;
			this.radioConnectOpen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.radioConnectOpen.CheckedChanged += new System.EventHandler(this.radioConnectOpen_CheckedChanged);
			// 
			// radioConnectClose
			// 
			this.radioConnectClose.Appearance = System.Windows.Forms.Appearance.Button;
			this.radioConnectClose.Checked = true;
			this.radioConnectClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.radioConnectClose.Image = ((System.Drawing.Bitmap)(resources.GetObject("radioConnectClose.Image")));
			this.radioConnectClose.Location = new System.Drawing.Point(90, 10);
			this.radioConnectClose.Name = "radioConnectClose";
			this.radioConnectClose.Size = new System.Drawing.Size(32, 32);
			this.radioConnectClose.TabIndex = 1;
			this.radioConnectClose.TabStop = true;
			this.radioConnectClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// buttonNumber4
			// 
			this.buttonNumber4.Enabled = false;
			this.buttonNumber4.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonNumber4.Location = new System.Drawing.Point(15, 110);
			this.buttonNumber4.Name = "buttonNumber4";
			this.buttonNumber4.Size = new System.Drawing.Size(32, 32);
			this.buttonNumber4.TabIndex = 5;
			this.buttonNumber4.Tag = "4";
			this.buttonNumber4.Text = "4";
			this.buttonNumber4.Click += new System.EventHandler(this.buttonNumber_Click);
			// 
			// buttonNumber1
			// 
			this.buttonNumber1.Enabled = false;
			this.buttonNumber1.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonNumber1.Location = new System.Drawing.Point(15, 70);
			this.buttonNumber1.Name = "buttonNumber1";
			this.buttonNumber1.Size = new System.Drawing.Size(32, 32);
			this.buttonNumber1.TabIndex = 2;
			this.buttonNumber1.Tag = "1";
			this.buttonNumber1.Text = "1";
			this.buttonNumber1.Click += new System.EventHandler(this.buttonNumber_Click);
			// 
			// buttonNumber5
			// 
			this.buttonNumber5.Enabled = false;
			this.buttonNumber5.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonNumber5.Location = new System.Drawing.Point(55, 110);
			this.buttonNumber5.Name = "buttonNumber5";
			this.buttonNumber5.Size = new System.Drawing.Size(32, 32);
			this.buttonNumber5.TabIndex = 6;
			this.buttonNumber5.Tag = "5";
			this.buttonNumber5.Text = "5";
			this.buttonNumber5.Click += new System.EventHandler(this.buttonNumber_Click);
			// 
			// buttonNumber6
			// 
			this.buttonNumber6.Enabled = false;
			this.buttonNumber6.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonNumber6.Location = new System.Drawing.Point(95, 110);
			this.buttonNumber6.Name = "buttonNumber6";
			this.buttonNumber6.Size = new System.Drawing.Size(32, 32);
			this.buttonNumber6.TabIndex = 7;
			this.buttonNumber6.Tag = "6";
			this.buttonNumber6.Text = "6";
			this.buttonNumber6.Click += new System.EventHandler(this.buttonNumber_Click);
			// 
			// buttonNumber3
			// 
			this.buttonNumber3.Enabled = false;
			this.buttonNumber3.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonNumber3.Location = new System.Drawing.Point(95, 70);
			this.buttonNumber3.Name = "buttonNumber3";
			this.buttonNumber3.Size = new System.Drawing.Size(32, 32);
			this.buttonNumber3.TabIndex = 4;
			this.buttonNumber3.Tag = "3";
			this.buttonNumber3.Text = "3";
			this.buttonNumber3.Click += new System.EventHandler(this.buttonNumber_Click);
			// 
			// buttonNumber7
			// 
			this.buttonNumber7.Enabled = false;
			this.buttonNumber7.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonNumber7.Location = new System.Drawing.Point(15, 150);
			this.buttonNumber7.Name = "buttonNumber7";
			this.buttonNumber7.Size = new System.Drawing.Size(32, 32);
			this.buttonNumber7.TabIndex = 8;
			this.buttonNumber7.Tag = "7";
			this.buttonNumber7.Text = "7";
			this.buttonNumber7.Click += new System.EventHandler(this.buttonNumber_Click);
			// 
			// buttonNumber2
			// 
			this.buttonNumber2.Enabled = false;
			this.buttonNumber2.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonNumber2.Location = new System.Drawing.Point(55, 70);
			this.buttonNumber2.Name = "buttonNumber2";
			this.buttonNumber2.Size = new System.Drawing.Size(32, 32);
			this.buttonNumber2.TabIndex = 3;
			this.buttonNumber2.Tag = "2";
			this.buttonNumber2.Text = "2";
			this.buttonNumber2.Click += new System.EventHandler(this.buttonNumber_Click);
			// 
			// buttonNumber8
			// 
			this.buttonNumber8.Enabled = false;
			this.buttonNumber8.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonNumber8.Location = new System.Drawing.Point(55, 150);
			this.buttonNumber8.Name = "buttonNumber8";
			this.buttonNumber8.Size = new System.Drawing.Size(32, 32);
			this.buttonNumber8.TabIndex = 9;
			this.buttonNumber8.Tag = "8";
			this.buttonNumber8.Text = "8";
			this.buttonNumber8.Click += new System.EventHandler(this.buttonNumber_Click);
			// 
			// buttonNumber0
			// 
			this.buttonNumber0.Enabled = false;
			this.buttonNumber0.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonNumber0.Location = new System.Drawing.Point(55, 190);
			this.buttonNumber0.Name = "buttonNumber0";
			this.buttonNumber0.Size = new System.Drawing.Size(32, 32);
			this.buttonNumber0.TabIndex = 12;
			this.buttonNumber0.Tag = "0";
			this.buttonNumber0.Text = "0";
			this.buttonNumber0.Click += new System.EventHandler(this.buttonNumber_Click);
			// 
			// buttonAsterisk
			// 
			this.buttonAsterisk.Enabled = false;
			this.buttonAsterisk.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonAsterisk.Location = new System.Drawing.Point(15, 190);
			this.buttonAsterisk.Name = "buttonAsterisk";
			this.buttonAsterisk.Size = new System.Drawing.Size(32, 32);
			this.buttonAsterisk.TabIndex = 11;
			this.buttonAsterisk.Tag = "*";
			this.buttonAsterisk.Text = "*";
			this.buttonAsterisk.Click += new System.EventHandler(this.buttonNumber_Click);
			// 
			// buttonNumber9
			// 
			this.buttonNumber9.Enabled = false;
			this.buttonNumber9.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonNumber9.Location = new System.Drawing.Point(95, 150);
			this.buttonNumber9.Name = "buttonNumber9";
			this.buttonNumber9.Size = new System.Drawing.Size(32, 32);
			this.buttonNumber9.TabIndex = 10;
			this.buttonNumber9.Tag = "9";
			this.buttonNumber9.Text = "9";
			this.buttonNumber9.Click += new System.EventHandler(this.buttonNumber_Click);
			// 
			// buttonSharp
			// 
			this.buttonSharp.Enabled = false;
			this.buttonSharp.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonSharp.Location = new System.Drawing.Point(95, 190);
			this.buttonSharp.Name = "buttonSharp";
			this.buttonSharp.Size = new System.Drawing.Size(32, 32);
			this.buttonSharp.TabIndex = 13;
			this.buttonSharp.Tag = "#";
			this.buttonSharp.Text = "#";
			this.buttonSharp.Click += new System.EventHandler(this.buttonNumber_Click);
			// 
			// label1
			// 
			this.label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.label1.Location = new System.Drawing.Point(15, 60);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(112, 2);
			this.label1.TabIndex = 1;
			// 
			// groupBox4
			// 
			this.groupBox4.BackColor = System.Drawing.SystemColors.Control;
			this.groupBox4.Controls.AddRange(new System.Windows.Forms.Control[] {
																					this.panelMemoryDirect,
																					this.textMemoryEdit,
																					this.buttonMemoryEdit,
																					this.panelContents,
																					this.comboMemory,
																					this.label2});
			this.groupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.groupBox4.Location = new System.Drawing.Point(162, 5);
			this.groupBox4.Name = "groupBox4";
			this.groupBox4.Size = new System.Drawing.Size(721, 634);
			this.groupBox4.TabIndex = 3;
			this.groupBox4.TabStop = false;
			// 
			// panelMemoryDirect
			// 
			this.panelMemoryDirect.Controls.AddRange(new System.Windows.Forms.Control[] {
																							this.buttonMemoryDirect1});
			this.panelMemoryDirect.Location = new System.Drawing.Point(10, 598);
			this.panelMemoryDirect.Name = "panelMemoryDirect";
			this.panelMemoryDirect.Size = new System.Drawing.Size(702, 25);
			this.panelMemoryDirect.TabIndex = 5;
			// 
			// buttonMemoryDirect1
			// 
			this.buttonMemoryDirect1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.buttonMemoryDirect1.Location = new System.Drawing.Point(11, 2);
			this.buttonMemoryDirect1.Name = "buttonMemoryDirect1";
			this.buttonMemoryDirect1.Size = new System.Drawing.Size(33, 21);
			this.buttonMemoryDirect1.TabIndex = 0;
			this.buttonMemoryDirect1.Text = "1";
			this.buttonMemoryDirect1.Click += new System.EventHandler(this.buttonMemoryDirect_Click);
			// 
			// textMemoryEdit
			// 
			this.textMemoryEdit.BackColor = System.Drawing.SystemColors.Window;
			this.textMemoryEdit.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.textMemoryEdit.ImeMode = System.Windows.Forms.ImeMode.Hiragana;
			this.textMemoryEdit.Location = new System.Drawing.Point(99, 31);
			this.textMemoryEdit.Name = "textMemoryEdit";
			this.textMemoryEdit.Size = new System.Drawing.Size(540, 12);
			this.textMemoryEdit.TabIndex = 2;
			this.textMemoryEdit.Text = "XXXXX";
			this.textMemoryEdit.Visible = false;
			this.textMemoryEdit.KeyDown += new System.Windows.Forms.KeyEventHandler(this.textMemoryEdit_KeyDown);
			this.textMemoryEdit.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textMemoryEdit_KeyPress);
			this.textMemoryEdit.Leave += new System.EventHandler(this.textMemoryEdit_Leave);
			// 
			// buttonMemoryEdit
			// 
			this.buttonMemoryEdit.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.buttonMemoryEdit.BackColor = System.Drawing.SystemColors.Control;
			this.buttonMemoryEdit.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonMemoryEdit.Location = new System.Drawing.Point(667, 27);
			this.buttonMemoryEdit.Name = "buttonMemoryEdit";
			this.buttonMemoryEdit.Size = new System.Drawing.Size(40, 20);
			this.buttonMemoryEdit.TabIndex = 3;
			this.buttonMemoryEdit.Text = "Edit";
			this.buttonMemoryEdit.Click += new System.EventHandler(this.buttonMemoryEdit_Click);
			// 
			// panelContents
			// 
			this.panelContents.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.panelContents.Controls.AddRange(new System.Windows.Forms.Control[] {
																						this.panelContents2,
																						this.splitterContents,
																						this.panelContents1});
			this.panelContents.Location = new System.Drawing.Point(15, 60);
			this.panelContents.Name = "panelContents";
			this.panelContents.Size = new System.Drawing.Size(692, 530);
			this.panelContents.TabIndex = 4;
			// 
			// panelContents2
			// 
			this.panelContents2.BackColor = System.Drawing.SystemColors.ControlDark;
			this.panelContents2.Controls.AddRange(new System.Windows.Forms.Control[] {
																						 this.textContents2_1,
																						 this.label5,
																						 this.label6,
																						 this.buttonSend1,
																						 this.labelContents2_1,
																						 this.labelSend1});
			this.panelContents2.Cursor = System.Windows.Forms.Cursors.IBeam;
			this.panelContents2.Dock = System.Windows.Forms.DockStyle.Fill;
			this.panelContents2.Location = new System.Drawing.Point(151, 0);
			this.panelContents2.Name = "panelContents2";
			this.panelContents2.Size = new System.Drawing.Size(537, 526);
			this.panelContents2.TabIndex = 2;
			// 
			// textContents2_1
			// 
			this.textContents2_1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right)));
			this.textContents2_1.BackColor = System.Drawing.SystemColors.Window;
			this.textContents2_1.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.textContents2_1.ImeMode = System.Windows.Forms.ImeMode.Off;
			this.textContents2_1.Location = new System.Drawing.Point(5, 30);
			this.textContents2_1.Name = "textContents2_1";
			this.textContents2_1.Size = new System.Drawing.Size(489, 12);
			this.textContents2_1.TabIndex = 3;
			this.textContents2_1.Text = "";
			this.textContents2_1.Leave += new System.EventHandler(this.textContents_Leave);
			this.textContents2_1.Enter += new System.EventHandler(this.textContents_Enter);
			// 
			// label5
			// 
			this.label5.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right)));
			this.label5.BackColor = System.Drawing.SystemColors.Window;
			this.label5.Name = "label5";
			this.label5.Size = new System.Drawing.Size(500, 25);
			this.label5.TabIndex = 0;
			this.label5.Text = "Data";
			this.label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// label6
			// 
			this.label6.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.label6.BackColor = System.Drawing.SystemColors.Window;
			this.label6.Location = new System.Drawing.Point(501, 0);
			this.label6.Name = "label6";
			this.label6.Size = new System.Drawing.Size(35, 25);
			this.label6.TabIndex = 1;
			this.label6.Text = "Send";
			this.label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// buttonSend1
			// 
			this.buttonSend1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.buttonSend1.BackColor = System.Drawing.SystemColors.Control;
			this.buttonSend1.Cursor = System.Windows.Forms.Cursors.Default;
			this.buttonSend1.Enabled = false;
			this.buttonSend1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.buttonSend1.Font = new System.Drawing.Font("MS UI Gothic", 5.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this.buttonSend1.Location = new System.Drawing.Point(502, 27);
			this.buttonSend1.Name = "buttonSend1";
			this.buttonSend1.Size = new System.Drawing.Size(33, 17);
			this.buttonSend1.TabIndex = 5;
			this.buttonSend1.TabStop = false;
			this.buttonSend1.Text = ">>";
			this.buttonSend1.Click += new System.EventHandler(this.buttonSend_Click);
			this.buttonSend1.Enter += new System.EventHandler(this.buttonSend_Enter);
			// 
			// labelContents2_1
			// 
			this.labelContents2_1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right)));
			this.labelContents2_1.BackColor = System.Drawing.SystemColors.Window;
			this.labelContents2_1.Location = new System.Drawing.Point(0, 26);
			this.labelContents2_1.Name = "labelContents2_1";
			this.labelContents2_1.Size = new System.Drawing.Size(500, 19);
			this.labelContents2_1.TabIndex = 2;
			// 
			// labelSend1
			// 
			this.labelSend1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.labelSend1.BackColor = System.Drawing.SystemColors.Window;
			this.labelSend1.Cursor = System.Windows.Forms.Cursors.Default;
			this.labelSend1.Location = new System.Drawing.Point(501, 26);
			this.labelSend1.Name = "labelSend1";
			this.labelSend1.Size = new System.Drawing.Size(35, 19);
			this.labelSend1.TabIndex = 4;
			this.labelSend1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// splitterContents
			// 
			this.splitterContents.BackColor = System.Drawing.SystemColors.ControlDark;
			this.splitterContents.Location = new System.Drawing.Point(150, 0);
			this.splitterContents.MinExtra = 200;
			this.splitterContents.MinSize = 100;
			this.splitterContents.Name = "splitterContents";
			this.splitterContents.Size = new System.Drawing.Size(1, 526);
			this.splitterContents.TabIndex = 1;
			this.splitterContents.TabStop = false;
			// 
			// panelContents1
			// 
			this.panelContents1.BackColor = System.Drawing.SystemColors.ControlDark;
			this.panelContents1.Controls.AddRange(new System.Windows.Forms.Control[] {
																						 this.textContents1_1,
																						 this.label4,
																						 this.labelContents1_1});
			this.panelContents1.Cursor = System.Windows.Forms.Cursors.IBeam;
			this.panelContents1.Dock = System.Windows.Forms.DockStyle.Left;
			this.panelContents1.Name = "panelContents1";
			this.panelContents1.Size = new System.Drawing.Size(150, 526);
			this.panelContents1.TabIndex = 0;
			// 
			// textContents1_1
			// 
			this.textContents1_1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right)));
			this.textContents1_1.BackColor = System.Drawing.SystemColors.Window;
			this.textContents1_1.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.textContents1_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana;
			this.textContents1_1.Location = new System.Drawing.Point(5, 30);
			this.textContents1_1.Name = "textContents1_1";
			this.textContents1_1.Size = new System.Drawing.Size(139, 12);
			this.textContents1_1.TabIndex = 1;
			this.textContents1_1.Text = "";
			this.textContents1_1.Leave += new System.EventHandler(this.textContents_Leave);
			this.textContents1_1.Enter += new System.EventHandler(this.textContents_Enter);
			// 
			// label4
			// 
			this.label4.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right)));
			this.label4.BackColor = System.Drawing.SystemColors.Window;
			this.label4.Name = "label4";
			this.label4.Size = new System.Drawing.Size(150, 25);
			this.label4.TabIndex = 0;
			this.label4.Text = "Memo";
			this.label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// labelContents1_1
			// 
			this.labelContents1_1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right)));
			this.labelContents1_1.BackColor = System.Drawing.SystemColors.Window;
			this.labelContents1_1.Location = new System.Drawing.Point(0, 26);
			this.labelContents1_1.Name = "labelContents1_1";
			this.labelContents1_1.Size = new System.Drawing.Size(150, 19);
			this.labelContents1_1.TabIndex = 3;
			// 
			// comboMemory
			// 
			this.comboMemory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.comboMemory.Location = new System.Drawing.Point(65, 27);
			this.comboMemory.MaxDropDownItems = 20;
			this.comboMemory.Name = "comboMemory";
			this.comboMemory.Size = new System.Drawing.Size(595, 20);
			this.comboMemory.TabIndex = 1;
			this.comboMemory.SelectedIndexChanged += new System.EventHandler(this.comboMemory_SelectedIndexChanged);
			// 
			// label2
			// 
			this.label2.Location = new System.Drawing.Point(15, 27);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(45, 20);
			this.label2.TabIndex = 0;
			this.label2.Text = "Memory";
			this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// textDummy
			// 
			this.textDummy.Location = new System.Drawing.Point(10, 10);
			this.textDummy.Name = "textDummy";
			this.textDummy.Size = new System.Drawing.Size(50, 19);
			this.textDummy.TabIndex = 0;
			this.textDummy.TabStop = false;
			this.textDummy.Text = "";
			this.textDummy.Leave += new System.EventHandler(this.textDummy_Leave);
			// 
			// groupBox3
			// 
			this.groupBox3.Controls.AddRange(new System.Windows.Forms.Control[] {
																					this.comboPort,
																					this.comboMode,
																					this.label3,
																					this.label7});
			this.groupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.groupBox3.Location = new System.Drawing.Point(10, 300);
			this.groupBox3.Name = "groupBox3";
			this.groupBox3.Size = new System.Drawing.Size(142, 70);
			this.groupBox3.TabIndex = 2;
			this.groupBox3.TabStop = false;
			// 
			// comboPort
			// 
			this.comboPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.comboPort.Location = new System.Drawing.Point(58, 15);
			this.comboPort.MaxDropDownItems = 20;
			this.comboPort.Name = "comboPort";
			this.comboPort.Size = new System.Drawing.Size(70, 20);
			this.comboPort.TabIndex = 1;
			this.comboPort.SelectedIndexChanged += new System.EventHandler(this.comboPort_SelectedIndexChanged);
			// 
			// comboMode
			// 
			this.comboMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.comboMode.Items.AddRange(new object[] {
														   "A (Std)",
														   "B"});
			this.comboMode.Location = new System.Drawing.Point(58, 40);
			this.comboMode.MaxDropDownItems = 20;
			this.comboMode.Name = "comboMode";
			this.comboMode.Size = new System.Drawing.Size(70, 20);
			this.comboMode.TabIndex = 3;
			this.comboMode.SelectedIndexChanged += new System.EventHandler(this.radioTone_CheckedChanged);
			// 
			// label3
			// 
			this.label3.Location = new System.Drawing.Point(15, 15);
			this.label3.Name = "label3";
			this.label3.Size = new System.Drawing.Size(35, 20);
			this.label3.TabIndex = 0;
			this.label3.Text = "Port";
			this.label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			// 
			// label7
			// 
			this.label7.Location = new System.Drawing.Point(15, 40);
			this.label7.Name = "label7";
			this.label7.Size = new System.Drawing.Size(35, 20);
			this.label7.TabIndex = 2;
			this.label7.Text = "Mode";
			this.label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			// 
			// FormMain
			// 
			this.AutoScale = false;
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 12);
			this.ClientSize = new System.Drawing.Size(894, 651);
			this.Controls.AddRange(new System.Windows.Forms.Control[] {
																		  this.panel1});
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
			this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
			this.MaximizeBox = false;
			this.Menu = this.mainMenu1;
			this.Name = "FormMain";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Dial Pad";
			this.Closing += new System.ComponentModel.CancelEventHandler(this.FormMain_Closing);
			this.Load += new System.EventHandler(this.FormMain_Load);
			this.panel1.ResumeLayout(false);
			this.groupBox2.ResumeLayout(false);
			this.groupBox1.ResumeLayout(false);
			this.panel2.ResumeLayout(false);
			this.groupBox4.ResumeLayout(false);
			this.panelMemoryDirect.ResumeLayout(false);
			this.panelContents.ResumeLayout(false);
			this.panelContents2.ResumeLayout(false);
			this.panelContents1.ResumeLayout(false);
			this.groupBox3.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion

		/// <summary>
		/// The main entry point for the application.
		/// </summary>
		[STAThread]
		static void Main() 
		{
			// Runs the message loop until the main form closes; the STAThread attribute gives the
			// UI thread the single-threaded apartment that Windows Forms needs.
			Application.Run(new FormMain());
		}

	}
}

/*
 * Runs a dial pad window that sends Hayes-style AT dial commands through a serial modem and keeps
 * 100 pages of memo and dial-data rows, one INI file per page. FormMain_Load builds the 25-row
 * grid and 20 page buttons by cloning the designer's first row and first button, restores settings
 * from _ini, and probes COM1 to COM256 to fill the port list. Opening the connection sends
 * "ATV1Q0" and waits for "OK" before it enables the keypad and send buttons; each key or send
 * button then writes "ATD" plus _parameterTP plus digits and appends a timestamped line to
 * Log.txt. Switching pages saves the rows of _oldMemoryNum before loading _newMemoryNum, and
 * FormClosing writes the settings and the page on screen back.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Text;
using System.IO;
using System.Windows.Forms;
using Telsano.Comm;
using Telsano.Setting;
using Telsano.Utility;

namespace DialPad
    {
    public class FormMain : Form
        {
        /// <summary>
        /// Serial wrapper shared by the port probe at load, the connect toggle and every dial
        /// command; after the probe loop its PortNumber is left at 256 until connecting assigns the
        /// chosen port.
        /// </summary>
        private AwCommLE _comm = new AwCommLE();
        /// <summary>
        /// Store for the form's own keys (license, signal type, port, mode, page index, splitter
        /// position and page names), all kept under the section named this.Name.
        /// </summary>
        private AwIni _ini = new AwIni();
        /// <summary>
        /// Restores the window position in FormMain_Load and saves it in FormMain_FormClosing.
        /// </summary>
        private AwFormSetting _fs = new AwFormSetting();

        /// <summary>
        /// Index 0 to 9 holds the digit keys, 10 holds "*" and 11 holds "#"; the connect handler
        /// toggles Enabled through it, while clicks are handled by buttonNumber_Click reading each
        /// button's Tag.
        /// </summary>
        private Button[] _buttonNumber = new Button[12];
        /// <summary>
        /// Slots 1 to 25 are used so a row number can index it directly; slot 0 stays null, slot 1
        /// is the designer's buttonSend1 and slots 2 to 25 are created in FormMain_Load.
        /// </summary>
        private Button[] _buttonSend = new Button[26];
        /// <summary>
        /// The regular font that the send buttons share. A highlighted button gets a bold copy of it,
        /// which is disposed when the button goes back to this one.
        /// </summary>
        private Font _buttonSendFont;
        /// <summary>
        /// Memo column, indexed 1 to 25; entry i here, entry i of _textContents2 and _buttonSend[i]
        /// together form row i.
        /// </summary>
        private TextBox[] _textContents1 = new TextBox[26];
        /// <summary>
        /// Data column; getDialText filters these boxes before sending, so only their dial
        /// characters reach the modem.
        /// </summary>
        private TextBox[] _textContents2 = new TextBox[26];
        /// <summary>
        /// Page shortcut buttons 1 to 20, slot 0 unused; each button's Text holds the page number
        /// that buttonMemoryDirect_Click parses.
        /// </summary>
        private Button[] _buttonMemoryDirect = new Button[21];

        /// <summary>
        /// Folder for the per-page INI files, created in FormMain_Load when it is absent.
        /// </summary>
        private string _dataFolderPath = Application.StartupPath + @"\Data";
        /// <summary>
        /// Maps page 1 to 100 to its file, for example page 7 to Data\007.ini; slot 0 is never
        /// assigned.
        /// </summary>
        private string[] _dataPath = new string[101];
        /// <summary>
        /// Append-only dial log written by appendLog; the Tools menu opens it or recreates it
        /// empty.
        /// </summary>
        private string _logPath = Application.StartupPath + @"\Log.txt";

        /// <summary>
        /// Page to show, 1 to 100, set from comboMemory.SelectedIndex + 1.
        /// </summary>
        private int _newMemoryNum = 0;
        /// <summary>
        /// Page whose rows are currently in the boxes and will be saved next; it stays 0 until the
        /// first page switch completes, and saveContentsText writes nothing while it is 0.
        /// </summary>
        private int _oldMemoryNum = 0;

        /// <summary>
        /// The initial value is what the Tone case with mode index 0 yields.
        /// </summary>
        private string _parameterTP = "PT";

        /// <summary>
        /// Set when the license dialog is cancelled, so the Close in FormMain_Load leaves the
        /// stored settings and page files untouched, because FormMain_FormClosing returns at once.
        /// </summary>
        private bool _directCloseRequested = false;

        public FormMain()
            {
            InitializeComponent();
            }

        #region " Private method "
        /// <summary>
        /// Must run before anything reads the arrays, which is why FormMain_Load calls it before
        /// cloning rows; only row 1 and page button 1 are mapped here, and the loop in
        /// FormMain_Load fills slots 2 and up.
        /// </summary>
        private void setupArrayValue()
            {
            _buttonNumber[0] = buttonNumber0;// "0"
            _buttonNumber[1] = buttonNumber1;// "1"
            _buttonNumber[2] = buttonNumber2;// "2"
            _buttonNumber[3] = buttonNumber3;// "3"
            _buttonNumber[4] = buttonNumber4;// "4"
            _buttonNumber[5] = buttonNumber5;// "5"
            _buttonNumber[6] = buttonNumber6;// "6"
            _buttonNumber[7] = buttonNumber7;// "7"
            _buttonNumber[8] = buttonNumber8;// "8"
            _buttonNumber[9] = buttonNumber9;// "9"
            _buttonNumber[10] = buttonAsterisk;// "*"
            _buttonNumber[11] = buttonSharp;// "#"
            _textContents1[1] = textContents1_1;
            _textContents2[1] = textContents2_1;
            _buttonSend[1] = buttonSend1;
            _buttonMemoryDirect[1] = buttonMemoryDirect1;

            for (int i = 1; i <= 100; i++)
                {
                // The "000" format pads to three digits, so page 1 gives "...\Data\001.ini" and
                // page 100 gives "...\Data\100.ini".
                _dataPath[i] = _dataFolderPath + @"\" + i.ToString("000") + ".ini";
                }
            }

        /// <summary>
        /// Rebuilds the page list from the keys "Memory_001" to "Memory_100", showing each entry as
        /// "[007] name", or "[007] " when the key is empty. buttonMemoryEdit_Click relies on that
        /// fixed 6-character prefix. Clearing the items drops the selection, so
        /// textMemoryEdit_Leave restores it afterwards.
        /// </summary>
        private void setupComboMemory()
            {
            // BeginUpdate and EndUpdate stop the combo from redrawing after each of the 100 adds.
            comboMemory.BeginUpdate();
            comboMemory.Items.Clear();
            for (int i = 1; i <= 100; i++)
                {
                string key = "Memory_" + i.ToString("000");
                string memoryValue = _ini.GetValue(this.Name, key, "");
                comboMemory.Items.Add("[" + i.ToString("000") + "] " + memoryValue);
                }
            comboMemory.EndUpdate();
            }

        /// <summary>
        /// Reads keys "1_01" to "1_25" for the memo column and "2_01" to "2_25" for the data column
        /// from the file of _newMemoryNum; a missing key gives an empty box, so a page that was
        /// never saved shows blank rows.
        /// </summary>
        private void setupContentsText()
            {
            string dataPath = _dataPath[_newMemoryNum];
            AwIni ini = new AwIni(dataPath);

            for (int i = 1; i <= 25; i++)
                {
                _textContents1[i].Text = ini.GetValue(this.Name, "1_" + i.ToString("00"), "");
                _textContents2[i].Text = ini.GetValue(this.Name, "2_" + i.ToString("00"), "");
                }
            }

        /// <summary>
        /// Resets all 20 shortcut buttons and colours the current page's button red; pages 21 to
        /// 100 have no shortcut, so for them every button stays default.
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

        /// <summary>
        /// Writes the boxes back to the file of _oldMemoryNum, the page they were loaded from, with
        /// the keys that setupContentsText reads. It has to run before setupContentsText replaces
        /// the box contents, or the edits are lost.
        /// </summary>
        private void saveContentsText()
            {
            string dataPath = _dataPath[_oldMemoryNum];
            AwIni ini = new AwIni(dataPath);

            // A value of 0 means no page has been loaded into the boxes yet, so there is nothing
            // to save.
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
        /// Keeps only 0-9, "*" and "#" in their original order and drops every other character; for
        /// example "03-1234 (ext)" becomes "031234", and an empty or digit-free input gives "".
        /// </summary>
        private string getDialText(string srcText)
            {
            string s = "";
            StringBuilder sb = new StringBuilder();
            for (int i = 0; i < srcText.Length; i++)
                {
                s = srcText.Substring(i, 1);
                switch (s)
                    {
                    case "0":
                    case "1":
                    case "2":
                    case "3":
                    case "4":
                    case "5":
                    case "6":
                    case "7":
                    case "8":
                    case "9":
                    case "*":
                    case "#":
                        sb.Append(s);
                        break;
                    }
                }
            return sb.ToString();
            }

        /// <summary>
        /// Appends one line in the system default encoding and swallows any error, so a failed
        /// write loses only that log line.
        /// </summary>
        private void appendLog(string logText)
            {
            // 半角のみであれば、以下のとおり出力できる。
            StreamWriter sw = null;
            try
                {
                sw = new StreamWriter(_logPath, true, Encoding.Default);
                sw.WriteLine(logText);
                sw.Close();
                }
            catch
                {
                // 書き込み不可。
                }
            sw = null;
            GC.Collect();
            }
        #endregion

        #region " Event - Form "
        /// <summary>
        /// Order matters here: license check, folder and log creation, setupArrayValue, row
        /// cloning, then restoring selections, with setupContentsText last. Restoring comboMemory's
        /// index raises comboMemory_SelectedIndexChanged, which loads that page and so needs the
        /// cloned rows to exist already.
        /// </summary>
        private void FormMain_Load(object sender, EventArgs e)
            {
            // If the stored key differs from AppValue.LicenseKey, FormDlgLicense is shown. Yes
            // stores the key so the dialog is skipped on the next start, No only continues this
            // session, and Cancel closes the form.
            string ikey = _ini.GetValue(this.Name, "LicenseKey", "");
            if (ikey != AppValue.LicenseKey)
                {
                FormDlgLicense f = new FormDlgLicense(AppValue.LicenseKey);
                DialogResult dr = f.ShowDialog(this);
                switch (dr)
                    {
                    case DialogResult.No:
                        break;
                    case DialogResult.Yes:
                        _ini.WriteValue(this.Name, "LicenseKey", AppValue.LicenseKey);
                        break;
                    case DialogResult.Cancel:
                        _directCloseRequested = true;
                        this.Close();
                        break;
                    }
                }

            // Both are created up front so the page files and Log.txt can be written on first use.
            if (!Directory.Exists(_dataFolderPath))
                {
                Directory.CreateDirectory(_dataFolderPath);
                }
            if (!File.Exists(_logPath))
                {
                // Logファイルの作成。
                File.Create(_logPath).Close();
                }
            GC.Collect();

            _fs.RestoreLocation(this);
            this.setupArrayValue();
            // Captured before cloning, so the cloned send buttons get this same Font; the two
            // Leave handlers compare each button's Font against it to detect a bold copy.
            _buttonSendFont = buttonSend1.Font;

            // textBoxの拡張。
            int rowHeight = labelContents1_1.Height + 1;
            // Each new row sits one label height plus 1 pixel below the previous one. Its label is
            // at top, its text boxes 4 pixels lower and its send button 1 pixel lower, the same
            // offsets row 1 has in the designer (label 26, box 30, button 27).
            int top = labelContents1_1.Top + rowHeight;
            // Rows 2 to 25 copy row 1's appearance and get the same Enter, Leave and Click
            // handlers, so all 25 rows behave like the designer row.
            for (int i = 2; i <= 25; i++)
                {
                // Memo
                TextBox text = new TextBox();
                text.Name = "textContents1" + i.ToString();
                text.BackColor = textContents1_1.BackColor;
                text.Anchor = textContents1_1.Anchor;
                text.BorderStyle = textContents1_1.BorderStyle;
                text.Size = textContents1_1.Size;
                text.Left = textContents1_1.Left;
                text.Top = top + 4;
                text.ImeMode = textContents1_1.ImeMode;
                this.panelContents1.Controls.Add(text);
                _textContents1[i] = text;
                _textContents1[i].Enter += new EventHandler(this.textContents_Enter);
                _textContents1[i].Leave += new EventHandler(this.textContents_Leave);

                Label label = new Label();
                label.Name = "labelContents1" + i.ToString();
                label.BackColor = labelContents1_1.BackColor;
                label.Anchor = labelContents1_1.Anchor;
                label.Size = labelContents1_1.Size;
                label.Left = labelContents1_1.Left;
                label.Top = top;
                this.panelContents1.Controls.Add(label);

                // Data
                text = new TextBox();
                text.Name = "textContents2" + i.ToString();
                text.BackColor = textContents2_1.BackColor;
                text.Anchor = textContents2_1.Anchor;
                text.BorderStyle = textContents2_1.BorderStyle;
                text.Size = textContents2_1.Size;
                text.Left = textContents2_1.Left;
                text.Top = top + 4;
                text.ImeMode = textContents2_1.ImeMode;
                this.panelContents2.Controls.Add(text);
                _textContents2[i] = text;
                _textContents2[i].Enter += new EventHandler(this.textContents_Enter);
                _textContents2[i].Leave += new EventHandler(this.textContents_Leave);

                label = new Label();
                label.Name = "labelContents2" + i.ToString();
                label.BackColor = labelContents2_1.BackColor;
                label.Anchor = labelContents2_1.Anchor;
                label.Size = labelContents2_1.Size;
                label.Left = labelContents2_1.Left;
                label.Top = top;
                this.panelContents2.Controls.Add(label);

                Button b = new Button();
                b.Name = "buttonSend" + i.ToString();
                b.BackColor = buttonSend1.BackColor;
                b.Anchor = buttonSend1.Anchor;
                b.Font = buttonSend1.Font;
                b.Text = buttonSend1.Text;
                b.TabStop = buttonSend1.TabStop;
                b.Enabled = buttonSend1.Enabled;
                b.Size = buttonSend1.Size;
                b.Left = buttonSend1.Left;
                b.Top = top + 1;
                b.Cursor = buttonSend1.Cursor;
                b.FlatStyle = buttonSend1.FlatStyle;
                this.panelContents2.Controls.Add(b);
                _buttonSend[i] = b;
                _buttonSend[i].Enter += new EventHandler(this.buttonSend_Enter);
                _buttonSend[i].Click += new EventHandler(this.buttonSend_Click);

                label = new Label();
                label.Name = "labelSend" + i.ToString();
                label.BackColor = labelSend1.BackColor;
                label.Anchor = labelSend1.Anchor;
                label.Size = labelSend1.Size;
                label.Left = labelSend1.Left;
                label.Top = top;
                label.Cursor = labelSend1.Cursor;
                this.panelContents2.Controls.Add(label);

                top = top + rowHeight;
                }

            // Buttons 2 to 20 are spaced 34 pixels apart, so button 2 sits at 11+34=45 and button
            // 20 at 45+18*34=657; the width of 33 leaves a 1-pixel gap.
            int left = buttonMemoryDirect1.Left + 34;
            for (int i = 2; i <= 20; i++)
                {
                Button b = new Button();
                b.Name = "buttonMemoryDirect" + i.ToString();
                b.BackColor = buttonMemoryDirect1.BackColor;
                b.Font = buttonMemoryDirect1.Font;
                b.Text = i.ToString();
                b.TabStop = buttonMemoryDirect1.TabStop;
                b.Enabled = buttonMemoryDirect1.Enabled;
                b.Size = buttonMemoryDirect1.Size;
                b.Left = left;
                b.Top = buttonMemoryDirect1.Top;
                b.FlatStyle = buttonMemoryDirect1.FlatStyle;
                this.panelMemoryDirect.Controls.Add(b);
                _buttonMemoryDirect[i] = b;
                _buttonMemoryDirect[i].Click += new EventHandler(this.buttonMemoryDirect_Click);

                left = left + 34;
                }

            // パルスまたはトーンの選択。
            string value = _ini.GetValue(this.Name, "SignalType", "0");
            // "0", or no stored value, selects Tone and any other value selects Pulse, matching
            // the "0"/"1" written at close.
            if (value == "0")
                {
                radioTone.Checked = true;
                }
            else
                {
                radioPulse.Checked = true;
                }

            // 接続するシリアルポート
            comboPort.Items.Clear();
            comboPort.Items.Add("----");
            // Opens and closes each of COM1 to COM256 and lists only the ones that open, after the
            // "----" placeholder at index 0. Because the list depends on which ports open right
            // now, the PortIndex restored below selects whatever port now sits at that position.
            for (int i = 1; i <= 256; i++)
                {
                _comm.PortNumber = i;
                if (_comm.OpenPort())
                    {
                    comboPort.Items.Add("COM" + i.ToString());
                    _comm.ClosePort();
                    }
                }
            comboPort.SelectedIndex = 0;

            value = _ini.GetValue(this.Name, "PortIndex", "0");
            try
                {
                // A stored index that does not parse or is out of range throws; the exception is
                // ignored and the selection stays as it was.
                comboPort.SelectedIndex = int.Parse(value);
                }
            catch
                {
                }

            value = _ini.GetValue(this.Name, "ModeIndex", "0");
            try
                {
                // comboMode's SelectedIndexChanged is wired to radioTone_CheckedChanged, so
                // restoring the mode also sets _parameterTP.
                comboMode.SelectedIndex = int.Parse(value);
                }
            catch
                {
                }

            // The list is filled before MemoryIndex is restored, because selecting an index raises
            // comboMemory_SelectedIndexChanged, which loads that page.
            setupComboMemory();
            value = _ini.GetValue(this.Name, "MemoryIndex", "0");
            try
                {
                comboMemory.SelectedIndex = int.Parse(value);
                }
            catch
                {
                }

            // MEMO/Dataの境界。
            value = _ini.GetValue(this.Name, "SplitPosition", "150");
            try
                {
                // Sets the width of the memo column, within the splitter's MinSize of 100 and
                // MinExtra of 200.
                splitterContents.SplitPosition = int.Parse(value);
                }
            catch
                {
                }

            // Loads the rows of _newMemoryNum into the boxes after all selections are restored.
            setupContentsText();
            }

        /// <summary>
        /// Saves location, closes the port, then stores signal type, port, mode, page index and
        /// splitter, with the rows of the page on screen saved last.
        /// </summary>
        private void FormMain_FormClosing(object sender, FormClosingEventArgs e)
            {
            if (_directCloseRequested)
                {
                return;
                }

            _fs.SaveLocation(this);

            // COMポートをクローズ
            _comm.ClosePort();

            // パルス・トーンの選択の保存。
            if (radioPulse.Checked)
                {
                _ini.WriteValue(this.Name, "SignalType", "1");// Pulse
                }
            else
                {
                _ini.WriteValue(this.Name, "SignalType", "0");// Tone
                }

            // 接続しているシリアルポートの位置の保存。
            _ini.WriteValue(this.Name, "PortIndex", comboPort.SelectedIndex.ToString());

            // 交換機のモードの保存。
            _ini.WriteValue(this.Name, "ModeIndex", comboMode.SelectedIndex.ToString());

            _ini.WriteValue(this.Name, "MemoryIndex", comboMemory.SelectedIndex.ToString());

            // MEMO/Dataの境界。
            _ini.WriteValue(this.Name, "SplitPosition", splitterContents.SplitPosition.ToString());

            // comboMemory_SelectedIndexChanged leaves _oldMemoryNum equal to the shown page, so
            // this call saves the page currently on screen.
            saveContentsText();
            }
        #endregion

        #region " Event - Menu "
        private void menuFileExit_Click(object sender, EventArgs e)
            {
            this.Close();
            }

        /// <summary>
        /// Empties only the 25 pairs of boxes; the page file changes when saveContentsText runs on
        /// the next page switch or at close.
        /// </summary>
        private void menuToolContentsClear_Click(object sender, EventArgs e)
            {
            string msg;
            DialogResult r;

            msg = "Do you permit clearing the text in the current page?    ";
            r = MessageBox.Show(msg, "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
            if (r == DialogResult.Yes)
                {
                for (int i = 1; i <= 25; i++)
                    {
                    _textContents1[i].Clear();
                    _textContents2[i].Clear();
                    }
                }
            }

        /// <summary>
        /// Creates an empty log if it is missing, then opens it with the shell's default program
        /// for .txt files.
        /// </summary>
        private void menuToolLogOpen_Click(object sender, EventArgs e)
            {
            if (!File.Exists(_logPath))
                {
                // Logファイルの作成。
                File.Create(_logPath).Close();
                }
            GC.Collect();
            System.Diagnostics.Process.Start(_logPath);
            }

        /// <summary>
        /// After confirmation, deletes the log and recreates it as an empty file.
        /// </summary>
        private void menuToolLogClear_Click(object sender, EventArgs e)
            {
            string msg;
            DialogResult r;

            msg = "Do you permit clearing the log?    ";
            r = MessageBox.Show(msg, "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
            if (r == DialogResult.Yes)
                {
                File.Delete(_logPath);
                GC.Collect();

                if (!File.Exists(_logPath))
                    {
                    // Logファイルの作成。
                    File.Create(_logPath).Close();
                    }
                GC.Collect();
                }
            }

        /// <summary>
        /// Any failure to start Readme_En.txt from the program folder, such as a missing file, is
        /// reported with the message box.
        /// </summary>
        private void menuHelpReadme_Click(object sender, EventArgs e)
            {
            try
                {
                System.Diagnostics.Process.Start(Application.StartupPath + @"\Readme_En.txt");
                }
            catch
                {
                string msg = "Readme file is not found.    ";
                MessageBox.Show(msg, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                }
            }

        /// <summary>
        /// Opens the vendor page in the default browser; any failure is ignored.
        /// </summary>
        private void menuHelpWebsite_Click(object sender, EventArgs e)
            {
            try
                {
                System.Diagnostics.Process.Start("http://www.vendor-site.example/en/");
                }
            catch
                {
                }
            }

        private void menuHelpAbout_Click(object sender, EventArgs e)
            {
            FormDlgAbout f = new FormDlgAbout();
            f.ShowDialog(this);
            }
        #endregion

        #region " Event - ButtonConnect "
        /// <summary>
        /// Raised on both check and uncheck, so one handler covers opening and closing. Focus first
        /// goes to textDummy, which sits beneath groupBox1, so no visible button keeps the focus.
        /// </summary>
        private void radioConnectOpen_CheckedChanged(object sender, EventArgs e)
            {
            textDummy.Focus();

            if (radioConnectOpen.Checked)
                {
                Cursor.Current = Cursors.WaitCursor;

                // comboPort.Text has the form "COM3", so Substring(3) leaves "3"; the placeholder
                // can't get here because comboPort_SelectedIndexChanged disables the connect
                // radios at index 0.
                _comm.PortNumber = int.Parse(comboPort.Text.Substring(3));
                if (!_comm.OpenPort())
                    {
                    string msg = "Cannot open the port " + comboPort.Text + ". Please change the port.    ";
                    MessageBox.Show(msg, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    this.radioConnectClose.Checked = true;
                    return;
                    }

                // Handshake: the buffer is cleared, "ATV1Q0" asks for verbose result codes, and a
                // reply containing "OK" within about 1 second counts as success. DoEvents can
                // reset the cursor, so the wait cursor is saved and set again.
                _comm.ClearReadBuffer();
                _comm.WriteText("ATV1Q0\r");// Wait OK
                Cursor waitCursor = Cursor.Current;
                Application.DoEvents();
                Cursor.Current = waitCursor;
                System.Threading.Thread.Sleep(1000);
                string response = _comm.ReadText();

                if ((response != null) && (0 <= response.IndexOf("OK")))
                    {
                    // ダイヤル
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
                    // When the reply is null or lacks "OK", the port closes and radioConnectClose
                    // is checked. That unchecks radioConnectOpen and raises this handler again on
                    // its disconnect branch, which disables the keys.
                    _comm.ClosePort();

                    string msg = "Cannot communicate with the modem.    ";
                    MessageBox.Show(msg, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    this.radioConnectClose.Checked = true;
                    }
                }
            else
                {
                // 切断
                _comm.WriteText("ATH\r");// Wait OK
                // After "ATH" the port closes, and the keypad and all 25 send buttons are disabled
                // again.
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
        /// Each key's Tag holds its character; for example Tone with mode index 0 and key 5 sends
        /// "ATDPT5;\r". The press is logged whether or not the port is open.
        /// </summary>
        private void buttonNumber_Click(object sender, EventArgs e)
            {
            textDummy.Focus();

            Button btn = (Button)sender;
            // Repaints the pressed button at once, before the write and the log append.
            btn.Update();
            if (this.radioConnectOpen.Checked)
                {
                _comm.WriteText("ATD" + _parameterTP + btn.Tag.ToString() + ";\r");
                }
            this.appendLog(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "  " + btn.Tag.ToString());
            }
        #endregion

        #region " Event - ComboPort "
        /// <summary>
        /// Index 0 is the "----" placeholder and -1 means nothing is selected, so the connect
        /// radios are enabled only while a real port is chosen.
        /// </summary>
        private void comboPort_SelectedIndexChanged(object sender, EventArgs e)
            {
            bool enabled;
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
        #endregion

        #region " Event - Radio "
        /// <summary>
        /// Wired to radioTone, which raises it on both check and uncheck, so it also covers Pulse,
        /// and to comboMode, so a mode change, the restored one included, takes effect at once.
        /// Tone gives "PT" for mode index 0 and "T" otherwise; Pulse gives "TP" and "P". This is
        /// the only place _parameterTP is set.
        /// </summary>
        private void radioTone_CheckedChanged(object sender, EventArgs e)
            {
            textDummy.Focus();
            if (radioTone.Checked)
                {
                // トーン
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
                // パルス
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
        #endregion

        #region " Memory "
        /// <summary>
        /// The old page is saved before the new one is loaded, and _oldMemoryNum is updated only at
        /// the end; swapping the save and the load would overwrite the edits with the new page's
        /// rows. For example, going from page 3 to page 7 saves 003.ini, loads 007.ini and leaves
        /// _oldMemoryNum at 7.
        /// </summary>
        private void comboMemory_SelectedIndexChanged(object sender, EventArgs e)
            {
            _newMemoryNum = comboMemory.SelectedIndex + 1;

            // Update and DoEvents repaint the combo before the file reads and writes run.
            comboMemory.Update();
            Application.DoEvents();
            Cursor.Current = Cursors.WaitCursor;

            this.saveContentsText();
            this.setupContentsText();
            this.setupMemoryDirectButton();

            Cursor.Current = Cursors.Default;

            _oldMemoryNum = comboMemory.SelectedIndex + 1;
            }

        /// <summary>
        /// Enter moves focus to comboMemory, which raises textMemoryEdit_Leave and commits the
        /// name.
        /// </summary>
        private void textMemoryEdit_KeyDown(object sender, KeyEventArgs e)
            {
            if (e.KeyCode == Keys.Enter)
                {
                comboMemory.Focus();
                }
            }

        private void textMemoryEdit_KeyPress(object sender, KeyPressEventArgs e)
            {
            // Marks the Enter character as handled so the text box does not process it; KeyDown
            // does the commit.
            if (e.KeyChar == '\r')
                {
                e.Handled = true;
                }
            }

        /// <summary>
        /// Saves the name under "Memory_" plus the padded page, such as "Memory_007", then rebuilds
        /// the list. The index is saved and set again because setupComboMemory clears the items,
        /// and setting it again raises comboMemory_SelectedIndexChanged, which saves and reloads
        /// the same page.
        /// </summary>
        private void textMemoryEdit_Leave(object sender, EventArgs e)
            {
            int page = comboMemory.SelectedIndex + 1;
            string key = "Memory_" + page.ToString("000");
            _ini.WriteValue(this.Name, key, textMemoryEdit.Text);

            int index = comboMemory.SelectedIndex;
            setupComboMemory();
            comboMemory.SelectedIndex = index;

            textMemoryEdit.Visible = false;
            }

        /// <summary>
        /// Shows the edit box over the combo; Substring(6) drops the "[007] " prefix so only the
        /// name is edited.
        /// </summary>
        private void buttonMemoryEdit_Click(object sender, EventArgs e)
            {
            textMemoryEdit.Visible = true;
            textMemoryEdit.Text = comboMemory.Text.Substring(6);
            textMemoryEdit.Focus();
            textMemoryEdit.SelectAll();
            }
        #endregion

        #region " Event - Contents "
        /// <summary>
        /// Turns the send button of the focused row red and bold. A new bold Font is made on every
        /// Enter, and the Leave handlers dispose it and put back the shared _buttonSendFont.
        /// </summary>
        private void textContents_Enter(object sender, EventArgs e)
            {
            for (int i = 1; i <= 25; i++)
                {
                if ((sender == _textContents1[i]) || (sender == _textContents2[i]))
                    {
                    _buttonSend[i].ForeColor = Color.Red;
                    Font f = new Font(_buttonSend[i].Font.Name, _buttonSend[i].Font.Size, System.Drawing.FontStyle.Bold);
                    _buttonSend[i].Font = f;
                    }
                }
            }

        /// <summary>
        /// Resets all 25 send buttons, not only the row being left; a button whose Font is not
        /// _buttonSendFont holds a bold copy, which is disposed after being swapped out.
        /// </summary>
        private void textContents_Leave(object sender, EventArgs e)
            {
            for (int i = 1; i <= 25; i++)
                {
                _buttonSend[i].ForeColor = SystemColors.ControlText;
                if (_buttonSend[i].Font != _buttonSendFont)
                    {
                    Font f = _buttonSend[i].Font;
                    _buttonSend[i].Font = _buttonSendFont;
                    f.Dispose();
                    }
                }
            }
        #endregion

        #region " Event - Send "
        /// <summary>
        /// Applies the same red, bold highlight as textContents_Enter when a send button itself
        /// receives focus.
        /// </summary>
        private void buttonSend_Enter(object sender, EventArgs e)
            {
            for (int i = 1; i <= 25; i++)
                {
                if (sender == _buttonSend[i])
                    {
                    _buttonSend[i].ForeColor = Color.Red;
                    Font f = new Font(_buttonSend[i].Font.Name, _buttonSend[i].Font.Size, System.Drawing.FontStyle.Bold);
                    _buttonSend[i].Font = f;
                    }
                }
            }

        /// <summary>
        /// Sends the dial characters from the Data box of the clicked button's row and logs them.
        /// </summary>
        private void buttonSend_Click(object sender, EventArgs e)
            {
            Button btn = (Button)sender;
            int lineIndex = 1;
            string sendText;

            textDummy.Focus();
            btn.Update();

            // Finds the row by reference to the clicked button. lineIndex stays 1 if none matches.
            for (int i = 1; i <= 25; i++)
                {
                if (sender == _buttonSend[i])
                    {
                    lineIndex = i;
                    break;// ↑のForループを抜ける。
                    }
                }

            // For example, Data "03-1234" in Tone with mode index 0 sends "ATDPT031234;\r" and
            // logs "031234"; an empty or digit-free row sends "ATDPT;\r".
            sendText = getDialText(_textContents2[lineIndex].Text);
            if (this.radioConnectOpen.Checked)
                {
                _comm.WriteText("ATD" + _parameterTP + sendText + ";\r");
                }
            this.appendLog(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "  " + sendText);
            }
        #endregion

        #region " Event - MemoryDirect "
        /// <summary>
        /// The page number comes from the button's Text, so button 7 selects index 6 and the change
        /// event switches pages; selecting the page already shown raises no change.
        /// </summary>
        private void buttonMemoryDirect_Click(object sender, EventArgs e)
            {
            Button b = (Button)sender;
            int page = int.Parse(b.Text);
            comboMemory.SelectedIndex = page - 1;
            textDummy.Focus();
            }
        #endregion

        #region " Event - Dummy "
        /// <summary>
        /// Clears send-button highlights in the same way as textContents_Leave when focus moves off
        /// textDummy.
        /// </summary>
        private void textDummy_Leave(object sender, EventArgs e)
            {
            for (int i = 1; i <= 25; i++)
                {
                _buttonSend[i].ForeColor = SystemColors.ControlText;
                if (_buttonSend[i].Font != _buttonSendFont)
                    {
                    Font f = _buttonSend[i].Font;
                    _buttonSend[i].Font = _buttonSendFont;
                    f.Dispose();
                    }
                }
            }
        #endregion

        #region " Component Designer generated code "
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Disposes the designer's component container along with the form.
        /// </summary>
        protected override void Dispose(bool disposing)
            {
            if (disposing && (components != null))
                {
                components.Dispose();
                }
            base.Dispose(disposing);
            }

        /// <summary> 
        /// デザイナ サポートに必要なメソッドです。コード エディタでこの
        /// メソッドの内容を変更しないでください。 
        /// </summary>
        private void InitializeComponent()
            {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FormMain));
            this.menuStrip1 = new System.Windows.Forms.MenuStrip();
            this.menuFile = new System.Windows.Forms.ToolStripMenuItem();
            this.menuFileExit = new System.Windows.Forms.ToolStripMenuItem();
            this.menuTool = new System.Windows.Forms.ToolStripMenuItem();
            this.menuToolContentsClear = new System.Windows.Forms.ToolStripMenuItem();
            this.menuToolLine1 = new System.Windows.Forms.ToolStripSeparator();
            this.menuToolLogOpen = new System.Windows.Forms.ToolStripMenuItem();
            this.menuToolLogClear = new System.Windows.Forms.ToolStripMenuItem();
            this.menuHelp = new System.Windows.Forms.ToolStripMenuItem();
            this.menuHelpReadme = new System.Windows.Forms.ToolStripMenuItem();
            this.menuHelpWebsite = new System.Windows.Forms.ToolStripMenuItem();
            this.menuHelpAbout = new System.Windows.Forms.ToolStripMenuItem();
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
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.comboPort = new System.Windows.Forms.ComboBox();
            this.comboMode = new System.Windows.Forms.ComboBox();
            this.label3 = new System.Windows.Forms.Label();
            this.label7 = new System.Windows.Forms.Label();
            this.textDummy = new System.Windows.Forms.TextBox();
            this.menuStrip1.SuspendLayout();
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
            // menuStrip1
            // 
            this.menuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.menuFile,
            this.menuTool,
            this.menuHelp});
            this.menuStrip1.Location = new System.Drawing.Point(0, 0);
            this.menuStrip1.Name = "menuStrip1";
            this.menuStrip1.Size = new System.Drawing.Size(894, 24);
            this.menuStrip1.TabIndex = 0;
            this.menuStrip1.Text = "menuStrip1";
            // 
            // menuFile
            // 
            this.menuFile.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.menuFileExit});
            this.menuFile.Name = "menuFile";
            this.menuFile.Size = new System.Drawing.Size(211, 20);
            this.menuFile.Text = "&File";
            // 
            // menuFileExit
            // 
            this.menuFileExit.Name = "menuFileExit";
            this.menuFileExit.Size = new System.Drawing.Size(255, 22);
            this.menuFileExit.Text = "E&xit";
            this.menuFileExit.Click += new System.EventHandler(this.menuFileExit_Click);
            // 
            // menuTool
            // 
            this.menuTool.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.menuToolContentsClear,
            this.menuToolLine1,
            this.menuToolLogOpen,
            this.menuToolLogClear});
            this.menuTool.Name = "menuTool";
            this.menuTool.Size = new System.Drawing.Size(216, 20);
            this.menuTool.Text = "&Tools";
            // 
            // menuToolContentsClear
            // 
            this.menuToolContentsClear.Name = "menuToolContentsClear";
            this.menuToolContentsClear.Size = new System.Drawing.Size(480, 22);
            this.menuToolContentsClear.Text = "&Clear Current Page Text";
            this.menuToolContentsClear.Click += new System.EventHandler(this.menuToolContentsClear_Click);
            // 
            // menuToolLine1
            // 
            this.menuToolLine1.Name = "menuToolLine1";
            this.menuToolLine1.Size = new System.Drawing.Size(477, 6);
            // 
            // menuToolLogOpen
            // 
            this.menuToolLogOpen.Name = "menuToolLogOpen";
            this.menuToolLogOpen.Size = new System.Drawing.Size(480, 22);
            this.menuToolLogOpen.Text = "&Display Log";
            this.menuToolLogOpen.Click += new System.EventHandler(this.menuToolLogOpen_Click);
            // 
            // menuToolLogClear
            // 
            this.menuToolLogClear.Name = "menuToolLogClear";
            this.menuToolLogClear.Size = new System.Drawing.Size(480, 22);
            this.menuToolLogClear.Text = "Clear &Log";
            this.menuToolLogClear.Click += new System.EventHandler(this.menuToolLogClear_Click);
            // 
            // menuHelp
            // 
            this.menuHelp.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.menuHelpReadme,
            this.menuHelpWebsite,
            this.menuHelpAbout});
            this.menuHelp.Name = "menuHelp";
            this.menuHelp.Size = new System.Drawing.Size(211, 20);
            this.menuHelp.Text = "&Help";
            // 
            // menuHelpReadme
            // 
            this.menuHelpReadme.Name = "menuHelpReadme";
            this.menuHelpReadme.Size = new System.Drawing.Size(321, 22);
            this.menuHelpReadme.Text = "&Readme";
            this.menuHelpReadme.Click += new System.EventHandler(this.menuHelpReadme_Click);
            // 
            // menuHelpWebsite
            // 
            this.menuHelpWebsite.Name = "menuHelpWebsite";
            this.menuHelpWebsite.Size = new System.Drawing.Size(321, 22);
            this.menuHelpWebsite.Text = "&Website";
            this.menuHelpWebsite.Click += new System.EventHandler(this.menuHelpWebsite_Click);
            // 
            // menuHelpAbout
            // 
            this.menuHelpAbout.Name = "menuHelpAbout";
            this.menuHelpAbout.Size = new System.Drawing.Size(321, 22);
            this.menuHelpAbout.Text = "&About";
            this.menuHelpAbout.Click += new System.EventHandler(this.menuHelpAbout_Click);
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.radioTone);
            this.groupBox2.Controls.Add(this.radioPulse);
            this.groupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.groupBox2.Location = new System.Drawing.Point(12, 270);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(142, 50);
            this.groupBox2.TabIndex = 3;
            this.groupBox2.TabStop = false;
            // 
            // radioTone
            // 
            this.radioTone.Appearance = System.Windows.Forms.Appearance.Button;
            this.radioTone.Checked = true;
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
            this.groupBox1.Controls.Add(this.panel2);
            this.groupBox1.Controls.Add(this.buttonNumber4);
            this.groupBox1.Controls.Add(this.buttonNumber1);
            this.groupBox1.Controls.Add(this.buttonNumber5);
            this.groupBox1.Controls.Add(this.buttonNumber6);
            this.groupBox1.Controls.Add(this.buttonNumber3);
            this.groupBox1.Controls.Add(this.buttonNumber7);
            this.groupBox1.Controls.Add(this.buttonNumber2);
            this.groupBox1.Controls.Add(this.buttonNumber8);
            this.groupBox1.Controls.Add(this.buttonNumber0);
            this.groupBox1.Controls.Add(this.buttonAsterisk);
            this.groupBox1.Controls.Add(this.buttonNumber9);
            this.groupBox1.Controls.Add(this.buttonSharp);
            this.groupBox1.Controls.Add(this.label1);
            this.groupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.groupBox1.Location = new System.Drawing.Point(12, 30);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(142, 235);
            this.groupBox1.TabIndex = 2;
            this.groupBox1.TabStop = false;
            // 
            // panel2
            // 
            this.panel2.Controls.Add(this.radioConnectOpen);
            this.panel2.Controls.Add(this.radioConnectClose);
            this.panel2.Location = new System.Drawing.Point(5, 10);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(132, 48);
            this.panel2.TabIndex = 0;
            // 
            // radioConnectOpen
            // 
            this.radioConnectOpen.Appearance = System.Windows.Forms.Appearance.Button;
            this.radioConnectOpen.Image = ((System.Drawing.Image)(resources.GetObject("radioConnectOpen.Image")));
            this.radioConnectOpen.Location = new System.Drawing.Point(10, 10);
            this.radioConnectOpen.Name = "radioConnectOpen";
            this.radioConnectOpen.Size = new System.Drawing.Size(32, 32);
            this.radioConnectOpen.TabIndex = 0;
            this.radioConnectOpen.TabStop = true;
            this.radioConnectOpen.CheckedChanged += new System.EventHandler(this.radioConnectOpen_CheckedChanged);
            // 
            // radioConnectClose
            // 
            this.radioConnectClose.Appearance = System.Windows.Forms.Appearance.Button;
            this.radioConnectClose.Checked = true;
            this.radioConnectClose.Image = ((System.Drawing.Image)(resources.GetObject("radioConnectClose.Image")));
            this.radioConnectClose.Location = new System.Drawing.Point(90, 10);
            this.radioConnectClose.Name = "radioConnectClose";
            this.radioConnectClose.Size = new System.Drawing.Size(32, 32);
            this.radioConnectClose.TabIndex = 1;
            this.radioConnectClose.TabStop = true;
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
            this.groupBox4.Controls.Add(this.panelMemoryDirect);
            this.groupBox4.Controls.Add(this.textMemoryEdit);
            this.groupBox4.Controls.Add(this.buttonMemoryEdit);
            this.groupBox4.Controls.Add(this.panelContents);
            this.groupBox4.Controls.Add(this.comboMemory);
            this.groupBox4.Controls.Add(this.label2);
            this.groupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.groupBox4.Location = new System.Drawing.Point(164, 30);
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.Size = new System.Drawing.Size(721, 634);
            this.groupBox4.TabIndex = 5;
            this.groupBox4.TabStop = false;
            // 
            // panelMemoryDirect
            // 
            this.panelMemoryDirect.Controls.Add(this.buttonMemoryDirect1);
            this.panelMemoryDirect.Location = new System.Drawing.Point(10, 598);
            this.panelMemoryDirect.Name = "panelMemoryDirect";
            this.panelMemoryDirect.Size = new System.Drawing.Size(702, 25);
            this.panelMemoryDirect.TabIndex = 5;
            // 
            // buttonMemoryDirect1
            // 
            this.buttonMemoryDirect1.Location = new System.Drawing.Point(11, 2);
            this.buttonMemoryDirect1.Name = "buttonMemoryDirect1";
            this.buttonMemoryDirect1.Size = new System.Drawing.Size(33, 20);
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
            this.textMemoryEdit.Leave += new System.EventHandler(this.textMemoryEdit_Leave);
            this.textMemoryEdit.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textMemoryEdit_KeyPress);
            this.textMemoryEdit.KeyDown += new System.Windows.Forms.KeyEventHandler(this.textMemoryEdit_KeyDown);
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
            this.buttonMemoryEdit.UseVisualStyleBackColor = false;
            this.buttonMemoryEdit.Click += new System.EventHandler(this.buttonMemoryEdit_Click);
            // 
            // panelContents
            // 
            this.panelContents.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.panelContents.Controls.Add(this.panelContents2);
            this.panelContents.Controls.Add(this.splitterContents);
            this.panelContents.Controls.Add(this.panelContents1);
            this.panelContents.Location = new System.Drawing.Point(15, 60);
            this.panelContents.Name = "panelContents";
            this.panelContents.Size = new System.Drawing.Size(692, 530);
            this.panelContents.TabIndex = 4;
            // 
            // panelContents2
            // 
            this.panelContents2.BackColor = System.Drawing.SystemColors.ControlDark;
            this.panelContents2.Controls.Add(this.textContents2_1);
            this.panelContents2.Controls.Add(this.label5);
            this.panelContents2.Controls.Add(this.label6);
            this.panelContents2.Controls.Add(this.buttonSend1);
            this.panelContents2.Controls.Add(this.labelContents2_1);
            this.panelContents2.Controls.Add(this.labelSend1);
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
            this.textContents2_1.Enter += new System.EventHandler(this.textContents_Enter);
            this.textContents2_1.Leave += new System.EventHandler(this.textContents_Leave);
            // 
            // label5
            // 
            this.label5.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.label5.BackColor = System.Drawing.SystemColors.Window;
            this.label5.Location = new System.Drawing.Point(0, 0);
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
            this.buttonSend1.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.buttonSend1.Font = new System.Drawing.Font("MS UI Gothic", 5.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(128)));
            this.buttonSend1.Location = new System.Drawing.Point(502, 27);
            this.buttonSend1.Name = "buttonSend1";
            this.buttonSend1.Size = new System.Drawing.Size(33, 17);
            this.buttonSend1.TabIndex = 5;
            this.buttonSend1.TabStop = false;
            this.buttonSend1.Text = ">>";
            this.buttonSend1.UseVisualStyleBackColor = false;
            this.buttonSend1.Enter += new System.EventHandler(this.buttonSend_Enter);
            this.buttonSend1.Click += new System.EventHandler(this.buttonSend_Click);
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
            this.panelContents1.Controls.Add(this.textContents1_1);
            this.panelContents1.Controls.Add(this.label4);
            this.panelContents1.Controls.Add(this.labelContents1_1);
            this.panelContents1.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.panelContents1.Dock = System.Windows.Forms.DockStyle.Left;
            this.panelContents1.Location = new System.Drawing.Point(0, 0);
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
            this.textContents1_1.Enter += new System.EventHandler(this.textContents_Enter);
            this.textContents1_1.Leave += new System.EventHandler(this.textContents_Leave);
            // 
            // label4
            // 
            this.label4.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.label4.BackColor = System.Drawing.SystemColors.Window;
            this.label4.Location = new System.Drawing.Point(0, 0);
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
            // groupBox3
            // 
            this.groupBox3.Controls.Add(this.comboPort);
            this.groupBox3.Controls.Add(this.comboMode);
            this.groupBox3.Controls.Add(this.label3);
            this.groupBox3.Controls.Add(this.label7);
            this.groupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.groupBox3.Location = new System.Drawing.Point(12, 325);
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.Size = new System.Drawing.Size(142, 70);
            this.groupBox3.TabIndex = 4;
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
            // textDummy
            // 
            this.textDummy.Location = new System.Drawing.Point(50, 50);
            this.textDummy.Name = "textDummy";
            this.textDummy.Size = new System.Drawing.Size(50, 19);
            this.textDummy.TabIndex = 1;
            this.textDummy.TabStop = false;
            this.textDummy.Leave += new System.EventHandler(this.textDummy_Leave);
            // 
            // FormMain
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(894, 672);
            this.Controls.Add(this.groupBox2);
            this.Controls.Add(this.groupBox1);
            this.Controls.Add(this.groupBox4);
            this.Controls.Add(this.groupBox3);
            this.Controls.Add(this.menuStrip1);
            this.Controls.Add(this.textDummy);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MainMenuStrip = this.menuStrip1;
            this.MaximizeBox = false;
            this.Name = "FormMain";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Dial Pad";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.FormMain_FormClosing);
            this.Load += new System.EventHandler(this.FormMain_Load);
            this.menuStrip1.ResumeLayout(false);
            this.menuStrip1.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.groupBox1.ResumeLayout(false);
            this.panel2.ResumeLayout(false);
            this.groupBox4.ResumeLayout(false);
            this.groupBox4.PerformLayout();
            this.panelMemoryDirect.ResumeLayout(false);
            this.panelContents.ResumeLayout(false);
            this.panelContents2.ResumeLayout(false);
            this.panelContents2.PerformLayout();
            this.panelContents1.ResumeLayout(false);
            this.panelContents1.PerformLayout();
            this.groupBox3.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();

            }

        private System.Windows.Forms.MenuStrip menuStrip1;
        private System.Windows.Forms.ToolStripMenuItem menuFile;
        private System.Windows.Forms.ToolStripMenuItem menuFileExit;
        private System.Windows.Forms.ToolStripMenuItem menuHelp;
        private System.Windows.Forms.ToolStripMenuItem menuHelpReadme;
        private System.Windows.Forms.ToolStripMenuItem menuHelpWebsite;
        private System.Windows.Forms.ToolStripMenuItem menuHelpAbout;
        private System.Windows.Forms.GroupBox groupBox2;
        private System.Windows.Forms.RadioButton radioTone;
        private System.Windows.Forms.RadioButton radioPulse;
        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.Panel panel2;
        private System.Windows.Forms.RadioButton radioConnectOpen;
        private System.Windows.Forms.RadioButton radioConnectClose;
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
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.GroupBox groupBox4;
        private System.Windows.Forms.Panel panelMemoryDirect;
        /// <summary>
        /// Template for page buttons 2 to 20; FormMain_Load copies its look but gives each clone
        /// its own Text and Left.
        /// </summary>
        private System.Windows.Forms.Button buttonMemoryDirect1;
        private System.Windows.Forms.TextBox textMemoryEdit;
        private System.Windows.Forms.Button buttonMemoryEdit;
        private System.Windows.Forms.Panel panelContents;
        private System.Windows.Forms.Panel panelContents2;
        private System.Windows.Forms.TextBox textContents2_1;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label6;
        /// <summary>
        /// Template send button for the cloned rows; its Font becomes _buttonSendFont, which the
        /// cloned send buttons share.
        /// </summary>
        private System.Windows.Forms.Button buttonSend1;
        private System.Windows.Forms.Label labelContents2_1;
        private System.Windows.Forms.Label labelSend1;
        /// <summary>
        /// Docked between the memo and data panels; its position is stored under "SplitPosition".
        /// </summary>
        private System.Windows.Forms.Splitter splitterContents;
        private System.Windows.Forms.Panel panelContents1;
        private System.Windows.Forms.TextBox textContents1_1;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label labelContents1_1;
        private System.Windows.Forms.ComboBox comboMemory;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.GroupBox groupBox3;
        private System.Windows.Forms.ComboBox comboPort;
        /// <summary>
        /// Holds "A (Std)" at index 0 and "B" at index 1; index 0 selects the two-letter modifiers
        /// in radioTone_CheckedChanged.
        /// </summary>
        private System.Windows.Forms.ComboBox comboMode;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label7;
        /// <summary>
        /// Focus sink that handlers move focus to after a click; it is added to Controls last,
        /// which places it beneath the group boxes in z-order.
        /// </summary>
        private System.Windows.Forms.TextBox textDummy;
        private System.Windows.Forms.ToolStripMenuItem menuTool;
        private System.Windows.Forms.ToolStripMenuItem menuToolContentsClear;
        private System.Windows.Forms.ToolStripSeparator menuToolLine1;
        private System.Windows.Forms.ToolStripMenuItem menuToolLogOpen;
        private System.Windows.Forms.ToolStripMenuItem menuToolLogClear;

        #endregion
        }
    }

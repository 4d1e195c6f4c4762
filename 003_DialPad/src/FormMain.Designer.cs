namespace DialPad
{
	partial class FormMain
	{
		private System.ComponentModel.IContainer components = null;

		protected override void Dispose(bool disposing)
		{
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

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

			this.menuFileExit.Click += new System.EventHandler(this.menuFileExit_Click);
			this.menuToolContentsClear.Click += new System.EventHandler(this.menuToolContentsClear_Click);
			this.menuToolLogOpen.Click += new System.EventHandler(this.menuToolLogOpen_Click);
			this.menuToolLogClear.Click += new System.EventHandler(this.menuToolLogClear_Click);
			this.menuHelpReadme.Click += new System.EventHandler(this.menuHelpReadme_Click);
			this.menuHelpWebsite.Click += new System.EventHandler(this.menuHelpWebsite_Click);
			this.menuHelpAbout.Click += new System.EventHandler(this.menuHelpAbout_Click);
			this.radioTone.CheckedChanged += new System.EventHandler(this.radioTone_CheckedChanged);
			this.comboMode.SelectedIndexChanged += new System.EventHandler(this.radioTone_CheckedChanged);
			this.radioConnectOpen.CheckedChanged += new System.EventHandler(this.radioConnectOpen_CheckedChanged);
			this.buttonNumber4.Click += new System.EventHandler(this.buttonNumber_Click);
			this.buttonNumber1.Click += new System.EventHandler(this.buttonNumber_Click);
			this.buttonNumber5.Click += new System.EventHandler(this.buttonNumber_Click);
			this.buttonNumber6.Click += new System.EventHandler(this.buttonNumber_Click);
			this.buttonNumber3.Click += new System.EventHandler(this.buttonNumber_Click);
			this.buttonNumber7.Click += new System.EventHandler(this.buttonNumber_Click);
			this.buttonNumber2.Click += new System.EventHandler(this.buttonNumber_Click);
			this.buttonNumber8.Click += new System.EventHandler(this.buttonNumber_Click);
			this.buttonNumber0.Click += new System.EventHandler(this.buttonNumber_Click);
			this.buttonAsterisk.Click += new System.EventHandler(this.buttonNumber_Click);
			this.buttonNumber9.Click += new System.EventHandler(this.buttonNumber_Click);
			this.buttonSharp.Click += new System.EventHandler(this.buttonNumber_Click);
			this.buttonMemoryDirect1.Click += new System.EventHandler(this.buttonMemoryDirect_Click);
			this.textMemoryEdit.Leave += new System.EventHandler(this.textMemoryEdit_Leave);
			this.textMemoryEdit.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textMemoryEdit_KeyPress);
			this.textMemoryEdit.KeyDown += new System.Windows.Forms.KeyEventHandler(this.textMemoryEdit_KeyDown);
			this.buttonMemoryEdit.Click += new System.EventHandler(this.buttonMemoryEdit_Click);
			this.textContents2_1.Leave += new System.EventHandler(this.textContents_Leave);
			this.textContents2_1.Enter += new System.EventHandler(this.textContents_Enter);
			this.buttonSend1.Click += new System.EventHandler(this.buttonSend_Click);
			this.buttonSend1.Enter += new System.EventHandler(this.buttonSend_Enter);
			this.textContents1_1.Leave += new System.EventHandler(this.textContents_Leave);
			this.textContents1_1.Enter += new System.EventHandler(this.textContents_Enter);
			this.comboMemory.SelectedIndexChanged += new System.EventHandler(this.comboMemory_SelectedIndexChanged);
			this.comboPort.SelectedIndexChanged += new System.EventHandler(this.comboPort_SelectedIndexChanged);
			this.textDummy.Leave += new System.EventHandler(this.textDummy_Leave);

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
			// 
			// menuToolLogClear
			// 
			this.menuToolLogClear.Name = "menuToolLogClear";
			this.menuToolLogClear.Size = new System.Drawing.Size(480, 22);
			this.menuToolLogClear.Text = "Clear &Log";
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
			// 
			// menuHelpWebsite
			// 
			this.menuHelpWebsite.Name = "menuHelpWebsite";
			this.menuHelpWebsite.Size = new System.Drawing.Size(321, 22);
			this.menuHelpWebsite.Text = "&Website";
			// 
			// menuHelpAbout
			// 
			this.menuHelpAbout.Name = "menuHelpAbout";
			this.menuHelpAbout.Size = new System.Drawing.Size(321, 22);
			this.menuHelpAbout.Text = "&About";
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
			this.textContents2_1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
			this.textContents2_1.BackColor = System.Drawing.SystemColors.Window;
			this.textContents2_1.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.textContents2_1.ImeMode = System.Windows.Forms.ImeMode.Off;
			this.textContents2_1.Location = new System.Drawing.Point(5, 30);
			this.textContents2_1.Name = "textContents2_1";
			this.textContents2_1.Size = new System.Drawing.Size(489, 12);
			this.textContents2_1.TabIndex = 3;
			// 
			// label5
			// 
			this.label5.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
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
			// 
			// labelContents2_1
			// 
			this.labelContents2_1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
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
			this.textContents1_1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
			this.textContents1_1.BackColor = System.Drawing.SystemColors.Window;
			this.textContents1_1.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.textContents1_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana;
			this.textContents1_1.Location = new System.Drawing.Point(5, 30);
			this.textContents1_1.Name = "textContents1_1";
			this.textContents1_1.Size = new System.Drawing.Size(139, 12);
			this.textContents1_1.TabIndex = 1;
			// 
			// label4
			// 
			this.label4.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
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
			this.labelContents1_1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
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
			this.Load += new System.EventHandler(this.FormMain_Load);
			this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.FormMain_FormClosing);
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
		private System.Windows.Forms.Button buttonMemoryDirect1;
		private System.Windows.Forms.TextBox textMemoryEdit;
		private System.Windows.Forms.Button buttonMemoryEdit;
		private System.Windows.Forms.Panel panelContents;
		private System.Windows.Forms.Panel panelContents2;
		private System.Windows.Forms.TextBox textContents2_1;
		private System.Windows.Forms.Label label5;
		private System.Windows.Forms.Label label6;
		private System.Windows.Forms.Button buttonSend1;
		private System.Windows.Forms.Label labelContents2_1;
		private System.Windows.Forms.Label labelSend1;
		private System.Windows.Forms.Splitter splitterContents;
		private System.Windows.Forms.Panel panelContents1;
		private System.Windows.Forms.TextBox textContents1_1;
		private System.Windows.Forms.Label label4;
		private System.Windows.Forms.Label labelContents1_1;
		private System.Windows.Forms.ComboBox comboMemory;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.GroupBox groupBox3;
		private System.Windows.Forms.ComboBox comboPort;
		private System.Windows.Forms.ComboBox comboMode;
		private System.Windows.Forms.Label label3;
		private System.Windows.Forms.Label label7;
		private System.Windows.Forms.TextBox textDummy;
		private System.Windows.Forms.ToolStripMenuItem menuTool;
		private System.Windows.Forms.ToolStripMenuItem menuToolContentsClear;
		private System.Windows.Forms.ToolStripSeparator menuToolLine1;
		private System.Windows.Forms.ToolStripMenuItem menuToolLogOpen;
		private System.Windows.Forms.ToolStripMenuItem menuToolLogClear;
	}
}

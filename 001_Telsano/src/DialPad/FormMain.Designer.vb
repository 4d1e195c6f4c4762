Namespace DialPad
Partial Class FormMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.Container = Nothing

    Private WithEvents menuHelpReadme As System.Windows.Forms.MenuItem
    Private WithEvents menuHelpWebsite As System.Windows.Forms.MenuItem
    Private WithEvents textMemoryEdit As System.Windows.Forms.TextBox
    Private WithEvents radioConnectOpen As System.Windows.Forms.RadioButton
    Private WithEvents radioTone As System.Windows.Forms.RadioButton
    Private WithEvents menuToolLogClear As System.Windows.Forms.MenuItem
    Private WithEvents menuToolLogOpen As System.Windows.Forms.MenuItem
    Private WithEvents menuToolContentsClear As System.Windows.Forms.MenuItem
    Private WithEvents buttonMemoryDirect1 As System.Windows.Forms.Button
    Private WithEvents buttonMemoryEdit As System.Windows.Forms.Button
    Private WithEvents buttonNumber4 As System.Windows.Forms.Button
    Private WithEvents buttonSend1 As System.Windows.Forms.Button
    Private WithEvents buttonNumber1 As System.Windows.Forms.Button
    Private WithEvents buttonNumber5 As System.Windows.Forms.Button
    Private WithEvents buttonNumber6 As System.Windows.Forms.Button
    Private WithEvents textContents1_1 As System.Windows.Forms.TextBox
    Private WithEvents buttonNumber3 As System.Windows.Forms.Button
    Private WithEvents buttonNumber7 As System.Windows.Forms.Button
    Private WithEvents buttonNumber2 As System.Windows.Forms.Button
    Private WithEvents textContents2_1 As System.Windows.Forms.TextBox
    Private WithEvents buttonNumber8 As System.Windows.Forms.Button
    Private WithEvents buttonNumber0 As System.Windows.Forms.Button
    Private WithEvents buttonAsterisk As System.Windows.Forms.Button
    Private WithEvents menuHelpAbout As System.Windows.Forms.MenuItem
    Private WithEvents buttonNumber9 As System.Windows.Forms.Button
    Private WithEvents buttonSharp As System.Windows.Forms.Button
    Private WithEvents menuFileExit As System.Windows.Forms.MenuItem
    Private WithEvents comboMemory As System.Windows.Forms.ComboBox
    Private WithEvents comboPort As System.Windows.Forms.ComboBox
    Private WithEvents textDummy As System.Windows.Forms.TextBox
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Private panel1 As System.Windows.Forms.Panel
    Private groupBox1 As System.Windows.Forms.GroupBox
    Private groupBox2 As System.Windows.Forms.GroupBox
    Private label2 As System.Windows.Forms.Label
    Private label4 As System.Windows.Forms.Label
    Private label5 As System.Windows.Forms.Label
    Private label6 As System.Windows.Forms.Label
    Private label1 As System.Windows.Forms.Label
    Private panel2 As System.Windows.Forms.Panel
    Private label3 As System.Windows.Forms.Label
    Private label7 As System.Windows.Forms.Label
    Private WithEvents comboMode As System.Windows.Forms.ComboBox
    Private menuFile As System.Windows.Forms.MenuItem
    Private menuHelp As System.Windows.Forms.MenuItem
    Private panelContents1 As System.Windows.Forms.Panel
    Private panelContents2 As System.Windows.Forms.Panel
    Private labelContents1_1 As System.Windows.Forms.Label
    Private labelContents2_1 As System.Windows.Forms.Label
    Private panelContents As System.Windows.Forms.Panel
    Private splitterContents As System.Windows.Forms.Splitter
    Private groupBox4 As System.Windows.Forms.GroupBox
    Private groupBox3 As System.Windows.Forms.GroupBox
    Private panelMemoryDirect As System.Windows.Forms.Panel
    Private menuTool As System.Windows.Forms.MenuItem
    Private menuToolLine1 As System.Windows.Forms.MenuItem
    Private radioPulse As System.Windows.Forms.RadioButton
    Private radioConnectClose As System.Windows.Forms.RadioButton
    Private labelSend1 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormMain))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.menuFile = New System.Windows.Forms.MenuItem
        Me.menuFileExit = New System.Windows.Forms.MenuItem
        Me.menuTool = New System.Windows.Forms.MenuItem
        Me.menuToolContentsClear = New System.Windows.Forms.MenuItem
        Me.menuToolLine1 = New System.Windows.Forms.MenuItem
        Me.menuToolLogOpen = New System.Windows.Forms.MenuItem
        Me.menuToolLogClear = New System.Windows.Forms.MenuItem
        Me.menuHelp = New System.Windows.Forms.MenuItem
        Me.menuHelpReadme = New System.Windows.Forms.MenuItem
        Me.menuHelpWebsite = New System.Windows.Forms.MenuItem
        Me.menuHelpAbout = New System.Windows.Forms.MenuItem
        Me.panel1 = New System.Windows.Forms.Panel
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.radioTone = New System.Windows.Forms.RadioButton
        Me.radioPulse = New System.Windows.Forms.RadioButton
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.panel2 = New System.Windows.Forms.Panel
        Me.radioConnectOpen = New System.Windows.Forms.RadioButton
        Me.radioConnectClose = New System.Windows.Forms.RadioButton
        Me.buttonNumber4 = New System.Windows.Forms.Button
        Me.buttonNumber1 = New System.Windows.Forms.Button
        Me.buttonNumber5 = New System.Windows.Forms.Button
        Me.buttonNumber6 = New System.Windows.Forms.Button
        Me.buttonNumber3 = New System.Windows.Forms.Button
        Me.buttonNumber7 = New System.Windows.Forms.Button
        Me.buttonNumber2 = New System.Windows.Forms.Button
        Me.buttonNumber8 = New System.Windows.Forms.Button
        Me.buttonNumber0 = New System.Windows.Forms.Button
        Me.buttonAsterisk = New System.Windows.Forms.Button
        Me.buttonNumber9 = New System.Windows.Forms.Button
        Me.buttonSharp = New System.Windows.Forms.Button
        Me.label1 = New System.Windows.Forms.Label
        Me.groupBox4 = New System.Windows.Forms.GroupBox
        Me.panelMemoryDirect = New System.Windows.Forms.Panel
        Me.buttonMemoryDirect1 = New System.Windows.Forms.Button
        Me.textMemoryEdit = New System.Windows.Forms.TextBox
        Me.buttonMemoryEdit = New System.Windows.Forms.Button
        Me.panelContents = New System.Windows.Forms.Panel
        Me.panelContents2 = New System.Windows.Forms.Panel
        Me.textContents2_1 = New System.Windows.Forms.TextBox
        Me.label5 = New System.Windows.Forms.Label
        Me.label6 = New System.Windows.Forms.Label
        Me.buttonSend1 = New System.Windows.Forms.Button
        Me.labelContents2_1 = New System.Windows.Forms.Label
        Me.labelSend1 = New System.Windows.Forms.Label
        Me.splitterContents = New System.Windows.Forms.Splitter
        Me.panelContents1 = New System.Windows.Forms.Panel
        Me.textContents1_1 = New System.Windows.Forms.TextBox
        Me.label4 = New System.Windows.Forms.Label
        Me.labelContents1_1 = New System.Windows.Forms.Label
        Me.comboMemory = New System.Windows.Forms.ComboBox
        Me.label2 = New System.Windows.Forms.Label
        Me.textDummy = New System.Windows.Forms.TextBox
        Me.groupBox3 = New System.Windows.Forms.GroupBox
        Me.comboPort = New System.Windows.Forms.ComboBox
        Me.comboMode = New System.Windows.Forms.ComboBox
        Me.label3 = New System.Windows.Forms.Label
        Me.label7 = New System.Windows.Forms.Label
        Me.panel1.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.panel2.SuspendLayout()
        Me.groupBox4.SuspendLayout()
        Me.panelMemoryDirect.SuspendLayout()
        Me.panelContents.SuspendLayout()
        Me.panelContents2.SuspendLayout()
        Me.panelContents1.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuFile, Me.menuTool, Me.menuHelp})
        '
        'menuFile
        '
        Me.menuFile.Index = 0
        Me.menuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuFileExit})
        Me.menuFile.Text = "&File"
        '
        'menuFileExit
        '
        Me.menuFileExit.Index = 0
        Me.menuFileExit.Text = "E&xit"
        '
        'menuTool
        '
        Me.menuTool.Index = 1
        Me.menuTool.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuToolContentsClear, Me.menuToolLine1, Me.menuToolLogOpen, Me.menuToolLogClear})
        Me.menuTool.Text = "&Tools"
        '
        'menuToolContentsClear
        '
        Me.menuToolContentsClear.Index = 0
        Me.menuToolContentsClear.Text = "&Clear Current Page Text"
        '
        'menuToolLine1
        '
        Me.menuToolLine1.Index = 1
        Me.menuToolLine1.Text = "-"
        '
        'menuToolLogOpen
        '
        Me.menuToolLogOpen.Index = 2
        Me.menuToolLogOpen.Text = "&Display Log"
        '
        'menuToolLogClear
        '
        Me.menuToolLogClear.Index = 3
        Me.menuToolLogClear.Text = "Clear &Log"
        '
        'menuHelp
        '
        Me.menuHelp.Index = 2
        Me.menuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuHelpReadme, Me.menuHelpWebsite, Me.menuHelpAbout})
        Me.menuHelp.Text = "&Help"
        '
        'menuHelpReadme
        '
        Me.menuHelpReadme.Index = 0
        Me.menuHelpReadme.Text = "&Readme"
        '
        'menuHelpWebsite
        '
        Me.menuHelpWebsite.Index = 1
        Me.menuHelpWebsite.Text = "&Website"
        '
        'menuHelpAbout
        '
        Me.menuHelpAbout.Index = 2
        Me.menuHelpAbout.Text = "&About"
        '
        'panel1
        '
        Me.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.groupBox2, Me.groupBox1, Me.groupBox4, Me.textDummy, Me.groupBox3})
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(894, 651)
        Me.panel1.TabIndex = 1
        '
        'groupBox2
        '
        Me.groupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.radioTone, Me.radioPulse})
        Me.groupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox2.Location = New System.Drawing.Point(10, 245)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(142, 50)
        Me.groupBox2.TabIndex = 1
        Me.groupBox2.TabStop = False
        '
        'radioTone
        '
        Me.radioTone.Appearance = System.Windows.Forms.Appearance.Button
        Me.radioTone.Checked = True
        Me.radioTone.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.radioTone.Location = New System.Drawing.Point(15, 15)
        Me.radioTone.Name = "radioTone"
        Me.radioTone.Size = New System.Drawing.Size(53, 24)
        Me.radioTone.TabIndex = 0
        Me.radioTone.TabStop = True
        Me.radioTone.Text = "Tone"
        Me.radioTone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radioPulse
        '
        Me.radioPulse.Appearance = System.Windows.Forms.Appearance.Button
        Me.radioPulse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.radioPulse.Location = New System.Drawing.Point(75, 15)
        Me.radioPulse.Name = "radioPulse"
        Me.radioPulse.Size = New System.Drawing.Size(53, 24)
        Me.radioPulse.TabIndex = 1
        Me.radioPulse.TabStop = True
        Me.radioPulse.Text = "Pulse"
        Me.radioPulse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'groupBox1
        '
        Me.groupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.panel2, Me.buttonNumber4, Me.buttonNumber1, Me.buttonNumber5, Me.buttonNumber6, Me.buttonNumber3, Me.buttonNumber7, Me.buttonNumber2, Me.buttonNumber8, Me.buttonNumber0, Me.buttonAsterisk, Me.buttonNumber9, Me.buttonSharp, Me.label1})
        Me.groupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox1.Location = New System.Drawing.Point(10, 5)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(142, 235)
        Me.groupBox1.TabIndex = 0
        Me.groupBox1.TabStop = False
        '
        'panel2
        '
        Me.panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.radioConnectOpen, Me.radioConnectClose})
        Me.panel2.Location = New System.Drawing.Point(5, 10)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(132, 48)
        Me.panel2.TabIndex = 0
        '
        'radioConnectOpen
        '
        Me.radioConnectOpen.Appearance = System.Windows.Forms.Appearance.Button
        Me.radioConnectOpen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.radioConnectOpen.Image = CType(resources.GetObject("radioConnectOpen.Image"), System.Drawing.Bitmap)
        Me.radioConnectOpen.Location = New System.Drawing.Point(10, 10)
        Me.radioConnectOpen.Name = "radioConnectOpen"
        Me.radioConnectOpen.Size = New System.Drawing.Size(32, 32)
        Me.radioConnectOpen.TabIndex = 0
        Me.radioConnectOpen.TabStop = True
        Me.radioConnectOpen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radioConnectClose
        '
        Me.radioConnectClose.Appearance = System.Windows.Forms.Appearance.Button
        Me.radioConnectClose.Checked = True
        Me.radioConnectClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.radioConnectClose.Image = CType(resources.GetObject("radioConnectClose.Image"), System.Drawing.Bitmap)
        Me.radioConnectClose.Location = New System.Drawing.Point(90, 10)
        Me.radioConnectClose.Name = "radioConnectClose"
        Me.radioConnectClose.Size = New System.Drawing.Size(32, 32)
        Me.radioConnectClose.TabIndex = 1
        Me.radioConnectClose.TabStop = True
        Me.radioConnectClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'buttonNumber4
        '
        Me.buttonNumber4.Enabled = False
        Me.buttonNumber4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonNumber4.Location = New System.Drawing.Point(15, 110)
        Me.buttonNumber4.Name = "buttonNumber4"
        Me.buttonNumber4.Size = New System.Drawing.Size(32, 32)
        Me.buttonNumber4.TabIndex = 5
        Me.buttonNumber4.Tag = "4"
        Me.buttonNumber4.Text = "4"
        '
        'buttonNumber1
        '
        Me.buttonNumber1.Enabled = False
        Me.buttonNumber1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonNumber1.Location = New System.Drawing.Point(15, 70)
        Me.buttonNumber1.Name = "buttonNumber1"
        Me.buttonNumber1.Size = New System.Drawing.Size(32, 32)
        Me.buttonNumber1.TabIndex = 2
        Me.buttonNumber1.Tag = "1"
        Me.buttonNumber1.Text = "1"
        '
        'buttonNumber5
        '
        Me.buttonNumber5.Enabled = False
        Me.buttonNumber5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonNumber5.Location = New System.Drawing.Point(55, 110)
        Me.buttonNumber5.Name = "buttonNumber5"
        Me.buttonNumber5.Size = New System.Drawing.Size(32, 32)
        Me.buttonNumber5.TabIndex = 6
        Me.buttonNumber5.Tag = "5"
        Me.buttonNumber5.Text = "5"
        '
        'buttonNumber6
        '
        Me.buttonNumber6.Enabled = False
        Me.buttonNumber6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonNumber6.Location = New System.Drawing.Point(95, 110)
        Me.buttonNumber6.Name = "buttonNumber6"
        Me.buttonNumber6.Size = New System.Drawing.Size(32, 32)
        Me.buttonNumber6.TabIndex = 7
        Me.buttonNumber6.Tag = "6"
        Me.buttonNumber6.Text = "6"
        '
        'buttonNumber3
        '
        Me.buttonNumber3.Enabled = False
        Me.buttonNumber3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonNumber3.Location = New System.Drawing.Point(95, 70)
        Me.buttonNumber3.Name = "buttonNumber3"
        Me.buttonNumber3.Size = New System.Drawing.Size(32, 32)
        Me.buttonNumber3.TabIndex = 4
        Me.buttonNumber3.Tag = "3"
        Me.buttonNumber3.Text = "3"
        '
        'buttonNumber7
        '
        Me.buttonNumber7.Enabled = False
        Me.buttonNumber7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonNumber7.Location = New System.Drawing.Point(15, 150)
        Me.buttonNumber7.Name = "buttonNumber7"
        Me.buttonNumber7.Size = New System.Drawing.Size(32, 32)
        Me.buttonNumber7.TabIndex = 8
        Me.buttonNumber7.Tag = "7"
        Me.buttonNumber7.Text = "7"
        '
        'buttonNumber2
        '
        Me.buttonNumber2.Enabled = False
        Me.buttonNumber2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonNumber2.Location = New System.Drawing.Point(55, 70)
        Me.buttonNumber2.Name = "buttonNumber2"
        Me.buttonNumber2.Size = New System.Drawing.Size(32, 32)
        Me.buttonNumber2.TabIndex = 3
        Me.buttonNumber2.Tag = "2"
        Me.buttonNumber2.Text = "2"
        '
        'buttonNumber8
        '
        Me.buttonNumber8.Enabled = False
        Me.buttonNumber8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonNumber8.Location = New System.Drawing.Point(55, 150)
        Me.buttonNumber8.Name = "buttonNumber8"
        Me.buttonNumber8.Size = New System.Drawing.Size(32, 32)
        Me.buttonNumber8.TabIndex = 9
        Me.buttonNumber8.Tag = "8"
        Me.buttonNumber8.Text = "8"
        '
        'buttonNumber0
        '
        Me.buttonNumber0.Enabled = False
        Me.buttonNumber0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonNumber0.Location = New System.Drawing.Point(55, 190)
        Me.buttonNumber0.Name = "buttonNumber0"
        Me.buttonNumber0.Size = New System.Drawing.Size(32, 32)
        Me.buttonNumber0.TabIndex = 12
        Me.buttonNumber0.Tag = "0"
        Me.buttonNumber0.Text = "0"
        '
        'buttonAsterisk
        '
        Me.buttonAsterisk.Enabled = False
        Me.buttonAsterisk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonAsterisk.Location = New System.Drawing.Point(15, 190)
        Me.buttonAsterisk.Name = "buttonAsterisk"
        Me.buttonAsterisk.Size = New System.Drawing.Size(32, 32)
        Me.buttonAsterisk.TabIndex = 11
        Me.buttonAsterisk.Tag = "*"
        Me.buttonAsterisk.Text = "*"
        '
        'buttonNumber9
        '
        Me.buttonNumber9.Enabled = False
        Me.buttonNumber9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonNumber9.Location = New System.Drawing.Point(95, 150)
        Me.buttonNumber9.Name = "buttonNumber9"
        Me.buttonNumber9.Size = New System.Drawing.Size(32, 32)
        Me.buttonNumber9.TabIndex = 10
        Me.buttonNumber9.Tag = "9"
        Me.buttonNumber9.Text = "9"
        '
        'buttonSharp
        '
        Me.buttonSharp.Enabled = False
        Me.buttonSharp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonSharp.Location = New System.Drawing.Point(95, 190)
        Me.buttonSharp.Name = "buttonSharp"
        Me.buttonSharp.Size = New System.Drawing.Size(32, 32)
        Me.buttonSharp.TabIndex = 13
        Me.buttonSharp.Tag = "#"
        Me.buttonSharp.Text = "#"
        '
        'label1
        '
        Me.label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.label1.Location = New System.Drawing.Point(15, 60)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(112, 2)
        Me.label1.TabIndex = 1
        '
        'groupBox4
        '
        Me.groupBox4.BackColor = System.Drawing.SystemColors.Control
        Me.groupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.panelMemoryDirect, Me.textMemoryEdit, Me.buttonMemoryEdit, Me.panelContents, Me.comboMemory, Me.label2})
        Me.groupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox4.Location = New System.Drawing.Point(162, 5)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(721, 634)
        Me.groupBox4.TabIndex = 3
        Me.groupBox4.TabStop = False
        '
        'panelMemoryDirect
        '
        Me.panelMemoryDirect.Controls.AddRange(New System.Windows.Forms.Control() {Me.buttonMemoryDirect1})
        Me.panelMemoryDirect.Location = New System.Drawing.Point(10, 598)
        Me.panelMemoryDirect.Name = "panelMemoryDirect"
        Me.panelMemoryDirect.Size = New System.Drawing.Size(702, 25)
        Me.panelMemoryDirect.TabIndex = 5
        '
        'buttonMemoryDirect1
        '
        Me.buttonMemoryDirect1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.buttonMemoryDirect1.Location = New System.Drawing.Point(11, 2)
        Me.buttonMemoryDirect1.Name = "buttonMemoryDirect1"
        Me.buttonMemoryDirect1.Size = New System.Drawing.Size(33, 21)
        Me.buttonMemoryDirect1.TabIndex = 0
        Me.buttonMemoryDirect1.Text = "1"
        '
        'textMemoryEdit
        '
        Me.textMemoryEdit.BackColor = System.Drawing.SystemColors.Window
        Me.textMemoryEdit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.textMemoryEdit.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.textMemoryEdit.Location = New System.Drawing.Point(99, 31)
        Me.textMemoryEdit.Name = "textMemoryEdit"
        Me.textMemoryEdit.Size = New System.Drawing.Size(540, 12)
        Me.textMemoryEdit.TabIndex = 2
        Me.textMemoryEdit.Text = "XXXXX"
        Me.textMemoryEdit.Visible = False
        '
        'buttonMemoryEdit
        '
        Me.buttonMemoryEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonMemoryEdit.BackColor = System.Drawing.SystemColors.Control
        Me.buttonMemoryEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonMemoryEdit.Location = New System.Drawing.Point(667, 27)
        Me.buttonMemoryEdit.Name = "buttonMemoryEdit"
        Me.buttonMemoryEdit.Size = New System.Drawing.Size(40, 20)
        Me.buttonMemoryEdit.TabIndex = 3
        Me.buttonMemoryEdit.Text = "Edit"
        '
        'panelContents
        '
        Me.panelContents.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelContents.Controls.AddRange(New System.Windows.Forms.Control() {Me.panelContents2, Me.splitterContents, Me.panelContents1})
        Me.panelContents.Location = New System.Drawing.Point(15, 60)
        Me.panelContents.Name = "panelContents"
        Me.panelContents.Size = New System.Drawing.Size(692, 530)
        Me.panelContents.TabIndex = 4
        '
        'panelContents2
        '
        Me.panelContents2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.panelContents2.Controls.AddRange(New System.Windows.Forms.Control() {Me.textContents2_1, Me.label5, Me.label6, Me.buttonSend1, Me.labelContents2_1, Me.labelSend1})
        Me.panelContents2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.panelContents2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelContents2.Location = New System.Drawing.Point(151, 0)
        Me.panelContents2.Name = "panelContents2"
        Me.panelContents2.Size = New System.Drawing.Size(537, 526)
        Me.panelContents2.TabIndex = 2
        '
        'textContents2_1
        '
        Me.textContents2_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.textContents2_1.BackColor = System.Drawing.SystemColors.Window
        Me.textContents2_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.textContents2_1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.textContents2_1.Location = New System.Drawing.Point(5, 30)
        Me.textContents2_1.Name = "textContents2_1"
        Me.textContents2_1.Size = New System.Drawing.Size(489, 12)
        Me.textContents2_1.TabIndex = 3
        Me.textContents2_1.Text = ""
        '
        'label5
        '
        Me.label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label5.BackColor = System.Drawing.SystemColors.Window
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(500, 25)
        Me.label5.TabIndex = 0
        Me.label5.Text = "Data"
        Me.label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label6
        '
        Me.label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label6.BackColor = System.Drawing.SystemColors.Window
        Me.label6.Location = New System.Drawing.Point(501, 0)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(35, 25)
        Me.label6.TabIndex = 1
        Me.label6.Text = "Send"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'buttonSend1
        '
        Me.buttonSend1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonSend1.BackColor = System.Drawing.SystemColors.Control
        Me.buttonSend1.Cursor = System.Windows.Forms.Cursors.Default
        Me.buttonSend1.Enabled = False
        Me.buttonSend1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.buttonSend1.Font = New System.Drawing.Font("MS UI Gothic", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.buttonSend1.Location = New System.Drawing.Point(502, 27)
        Me.buttonSend1.Name = "buttonSend1"
        Me.buttonSend1.Size = New System.Drawing.Size(33, 17)
        Me.buttonSend1.TabIndex = 5
        Me.buttonSend1.TabStop = False
        Me.buttonSend1.Text = ">>"
        '
        'labelContents2_1
        '
        Me.labelContents2_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelContents2_1.BackColor = System.Drawing.SystemColors.Window
        Me.labelContents2_1.Location = New System.Drawing.Point(0, 26)
        Me.labelContents2_1.Name = "labelContents2_1"
        Me.labelContents2_1.Size = New System.Drawing.Size(500, 19)
        Me.labelContents2_1.TabIndex = 2
        '
        'labelSend1
        '
        Me.labelSend1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelSend1.BackColor = System.Drawing.SystemColors.Window
        Me.labelSend1.Cursor = System.Windows.Forms.Cursors.Default
        Me.labelSend1.Location = New System.Drawing.Point(501, 26)
        Me.labelSend1.Name = "labelSend1"
        Me.labelSend1.Size = New System.Drawing.Size(35, 19)
        Me.labelSend1.TabIndex = 4
        Me.labelSend1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'splitterContents
        '
        Me.splitterContents.BackColor = System.Drawing.SystemColors.ControlDark
        Me.splitterContents.Location = New System.Drawing.Point(150, 0)
        Me.splitterContents.MinExtra = 200
        Me.splitterContents.MinSize = 100
        Me.splitterContents.Name = "splitterContents"
        Me.splitterContents.Size = New System.Drawing.Size(1, 526)
        Me.splitterContents.TabIndex = 1
        Me.splitterContents.TabStop = False
        '
        'panelContents1
        '
        Me.panelContents1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.panelContents1.Controls.AddRange(New System.Windows.Forms.Control() {Me.textContents1_1, Me.label4, Me.labelContents1_1})
        Me.panelContents1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.panelContents1.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelContents1.Name = "panelContents1"
        Me.panelContents1.Size = New System.Drawing.Size(150, 526)
        Me.panelContents1.TabIndex = 0
        '
        'textContents1_1
        '
        Me.textContents1_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.textContents1_1.BackColor = System.Drawing.SystemColors.Window
        Me.textContents1_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.textContents1_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.textContents1_1.Location = New System.Drawing.Point(5, 30)
        Me.textContents1_1.Name = "textContents1_1"
        Me.textContents1_1.Size = New System.Drawing.Size(139, 12)
        Me.textContents1_1.TabIndex = 1
        Me.textContents1_1.Text = ""
        '
        'label4
        '
        Me.label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label4.BackColor = System.Drawing.SystemColors.Window
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(150, 25)
        Me.label4.TabIndex = 0
        Me.label4.Text = "Memo"
        Me.label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelContents1_1
        '
        Me.labelContents1_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelContents1_1.BackColor = System.Drawing.SystemColors.Window
        Me.labelContents1_1.Location = New System.Drawing.Point(0, 26)
        Me.labelContents1_1.Name = "labelContents1_1"
        Me.labelContents1_1.Size = New System.Drawing.Size(150, 19)
        Me.labelContents1_1.TabIndex = 3
        '
        'comboMemory
        '
        Me.comboMemory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMemory.Location = New System.Drawing.Point(65, 27)
        Me.comboMemory.MaxDropDownItems = 20
        Me.comboMemory.Name = "comboMemory"
        Me.comboMemory.Size = New System.Drawing.Size(595, 20)
        Me.comboMemory.TabIndex = 1
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(15, 27)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(45, 20)
        Me.label2.TabIndex = 0
        Me.label2.Text = "Memory"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textDummy
        '
        Me.textDummy.Location = New System.Drawing.Point(10, 10)
        Me.textDummy.Name = "textDummy"
        Me.textDummy.Size = New System.Drawing.Size(50, 19)
        Me.textDummy.TabIndex = 0
        Me.textDummy.TabStop = False
        Me.textDummy.Text = ""
        '
        'groupBox3
        '
        Me.groupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.comboPort, Me.comboMode, Me.label3, Me.label7})
        Me.groupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox3.Location = New System.Drawing.Point(10, 300)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(142, 70)
        Me.groupBox3.TabIndex = 2
        Me.groupBox3.TabStop = False
        '
        'comboPort
        '
        Me.comboPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPort.Location = New System.Drawing.Point(58, 15)
        Me.comboPort.MaxDropDownItems = 20
        Me.comboPort.Name = "comboPort"
        Me.comboPort.Size = New System.Drawing.Size(70, 20)
        Me.comboPort.TabIndex = 1
        '
        'comboMode
        '
        Me.comboMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMode.Items.AddRange(New Object() {"A (Std)", "B"})
        Me.comboMode.Location = New System.Drawing.Point(58, 40)
        Me.comboMode.MaxDropDownItems = 20
        Me.comboMode.Name = "comboMode"
        Me.comboMode.Size = New System.Drawing.Size(70, 20)
        Me.comboMode.TabIndex = 3
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(15, 15)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(35, 20)
        Me.label3.TabIndex = 0
        Me.label3.Text = "Port"
        Me.label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label7
        '
        Me.label7.Location = New System.Drawing.Point(15, 40)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(35, 20)
        Me.label7.TabIndex = 2
        Me.label7.Text = "Mode"
        Me.label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FormMain
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(894, 651)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.panel1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.mainMenu1
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dial Pad"
        Me.panel1.ResumeLayout(False)
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox1.ResumeLayout(False)
        Me.panel2.ResumeLayout(False)
        Me.groupBox4.ResumeLayout(False)
        Me.panelMemoryDirect.ResumeLayout(False)
        Me.panelContents.ResumeLayout(False)
        Me.panelContents2.ResumeLayout(False)
        Me.panelContents1.ResumeLayout(False)
        Me.groupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace

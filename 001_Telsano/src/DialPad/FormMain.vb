' Drives a modem over a serial port as a phone dial pad. Keypad buttons and 25 rows of text per
' page send ATD dial commands, and each sent string is appended to a text log. Connecting opens
' the chosen port, checks that the modem answers OK, and only then enables the keypad and row send
' buttons; disconnecting hangs up and disables them. Row text lives in 100 memory pages, one INI
' file per page under the Data folder, and switching pages saves the previous page before loading
' the new one through the shared _oldMemoryNum and _newMemoryNum fields. Form settings, page names
' and the license key sit in a separate settings INI that is read at load and written at close.
Option Strict On
Option Explicit On

Imports System.Text
Imports System.IO

Namespace DialPad
#Region "FormMain"
Public Class FormMain

    Public Sub New()
        MyBase.New()

        '    This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Serial connection used both to probe ports at load and to carry the AT commands; each
    ''' successful probe closes the port again before the next port number is tried.
    ''' </summary>
    Private _comm As New Telsano.Comm.AwCommLE
    ''' <summary>
    ''' Settings store for form-level values, with the form's Name as the section: LicenseKey,
    ''' SignalType, PortIndex, ModeIndex, MemoryIndex, SplitPosition and the Memory_001 to
    ''' Memory_100 page names.
    ''' </summary>
    Private _ini As New Telsano.Setting.AwIni
    Private _fs As New Telsano.Utility.AwFormSetting
    ''' <summary>
    ''' Keypad buttons in slots 0 to 11 (digits 0-9, then asterisk and sharp); each button's Tag
    ''' holds the character it dials.
    ''' </summary>
    Private _buttonNumber(11) As Button
    ''' <summary>
    ''' Send buttons for rows 1 to 25; slot 0 stays empty so the slot number equals the row number
    ''' used in the page file keys.
    ''' </summary>
    Private _buttonSend(25) As Button
    ''' <summary>
    ''' The regular font that the send buttons share. A highlighted button gets a bold copy of it,
    ''' which is disposed when the button goes back to this one.
    ''' </summary>
    Private _buttonSendFont As Font
    ''' <summary>
    ''' Row text boxes for the first and second column, also indexed 1 to 25; only the second column
    ''' is dialled.
    ''' </summary>
    Private _textContents1(25) As TextBox
    Private _textContents2(25) As TextBox
    ''' <summary>
    ''' Direct page buttons 1 to 20; each button's Text is its page number, which the click handler
    ''' parses.
    ''' </summary>
    Private _buttonMemoryDirect(20) As Button
    Private _dataFolderPath As String = Application.StartupPath + "\Data"
    ''' <summary>
    ''' Page file paths for pages 1 to 100, built in setupArrayValue; slot 0 is never assigned.
    ''' </summary>
    Private _dataPath(100) As String
    Private _logPath As String = Application.StartupPath + "\Log.txt"
    ''' <summary>
    ''' _newMemoryNum is the page being loaded and _oldMemoryNum the page whose text is on screen;
    ''' both are 1-based, and _oldMemoryNum stays 0 until the first page switch finishes, which
    ''' makes saveContentsText skip writing.
    ''' </summary>
    Private _newMemoryNum As Integer
    Private _oldMemoryNum As Integer
    ''' <summary>
    ''' Dial modifier letters placed right after ATD; the tone/pulse and mode handler rewrites them,
    ''' and this default matches tone with mode index 0.
    ''' </summary>
    Private _parameterTP As String = "PT"
    ''' <summary>
    ''' Set when the license dialog is cancelled, so the Closing handler skips saving settings and
    ''' page text.
    ''' </summary>
    Private _directCloseRequested As Boolean = False

    ' -------------------------------------------------------------------------
    Private Sub setupArrayValue()

        ' Only the designer-made row 1 and memory button 1 are registered here; Load fills slots 2
        ' and up after cloning, so this must run before any handler indexes those arrays.
        _buttonNumber(0) = buttonNumber0
        _buttonNumber(1) = buttonNumber1
        _buttonNumber(2) = buttonNumber2
        _buttonNumber(3) = buttonNumber3
        _buttonNumber(4) = buttonNumber4
        _buttonNumber(5) = buttonNumber5
        _buttonNumber(6) = buttonNumber6
        _buttonNumber(7) = buttonNumber7
        _buttonNumber(8) = buttonNumber8
        _buttonNumber(9) = buttonNumber9
        _buttonNumber(10) = buttonAsterisk
        _buttonNumber(11) = buttonSharp

        _textContents1(1) = textContents1_1
        _textContents2(1) = textContents2_1

        _buttonSend(1) = buttonSend1

        _buttonMemoryDirect(1) = buttonMemoryDirect1

        Dim i As Integer
        ' Page files are named with three digits, so page 7 maps to Data\007.ini.
        For i = 1 To 100
            _dataPath(i) = _dataFolderPath + "\" + i.ToString("000") + ".ini"
        Next

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub setupComboMemory()

        comboMemory.BeginUpdate()
        comboMemory.Items.Clear()
        Dim i As Integer
        Dim key As String
        Dim value As String
        ' Combo item i-1 corresponds to page i and reads "[007] name"; buttonMemoryEdit_Click
        ' relies on that six-character prefix.
        For i = 1 To 100
            key = "Memory_" + i.ToString("000")
            value = _ini.GetValue(Me.Name, key, "")
            comboMemory.Items.Add("[" + i.ToString("000") + "] " + value)
        Next
        comboMemory.EndUpdate()

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub setupContentsText()

        ' Loads the page named by _newMemoryNum into both columns. Keys are the column number, an
        ' underscore and the two-digit row, so row 3 of column 2 is "2_03"; a missing key gives an
        ' empty box.
        Dim path As String = _dataPath(_newMemoryNum)
        Dim ini As New Telsano.Setting.AwIni(path)
        Dim i As Integer
        Dim key As String
        Dim value As String
        For i = 1 To 25
            key = "1_" + i.ToString("00")
            value = ini.GetValue(Me.Name, key, "")
            _textContents1(i).Text = value
            key = "2_" + i.ToString("00")
            value = ini.GetValue(Me.Name, key, "")
            _textContents2(i).Text = value
        Next

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub setupMemoryDirectButton()

        Dim i As Integer
        ' Every direct button is reset first, so only the current page's button stays red.
        For i = 1 To 20
            _buttonMemoryDirect(i).ForeColor = SystemColors.ControlText
        Next
        ' Pages 21 to 100 have no direct button, so for them every button keeps the normal color.
        If (_newMemoryNum <= 20) Then
            _buttonMemoryDirect(_newMemoryNum).ForeColor = Color.Red
        End If

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub saveContentsText()

        ' Writes the on-screen text back to the previously shown page, using the same keys that
        ' setupContentsText reads.
        Dim path As String = _dataPath(_oldMemoryNum)
        Dim ini As New Telsano.Setting.AwIni(path)
        Dim i As Integer
        Dim key As String
        ' _oldMemoryNum is 0 before any page has been shown, and then nothing is written, so the
        ' first load cannot overwrite a page file with empty boxes.
        If (0 < _oldMemoryNum) Then
            For i = 1 To 25
                key = "1_" + i.ToString("00")
                ini.WriteValue(Me.Name, key, _textContents1(i).Text)
            Next
            For i = 1 To 25
                key = "2_" + i.ToString("00")
                ini.WriteValue(Me.Name, key, _textContents2(i).Text)
            Next
        End If

    End Sub

    ' -------------------------------------------------------------------------
    Private Function getDialText(ByVal srcText As String) As String

        ' Keeps only dial characters (digits, # and *) in their original order. For example
        ' "03-1234 (ext 5)" becomes "0312345", and text with none of them gives an empty string.
        Dim substr As String = ""
        Dim dialText As New StringBuilder()
        Dim loop1 As Integer
        For loop1 = 0 To (srcText.Length - 1)
            substr = srcText.Substring(loop1, 1)
            Select Case substr
                Case "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "#", "*"
                    dialText.Append(substr)
            End Select
        Next
        getDialText = dialText.ToString()

    End Function
    ' -------------------------------------------------------------------------
    Private Sub appendLog(ByVal logText As String)

        ' Opens the log in append mode with the system default encoding, writes one line and
        ' closes it; any I/O error is swallowed, so a failed log write does not interrupt
        ' dialling.
        Dim sw As System.IO.StreamWriter = Nothing
        Try
            sw = New StreamWriter(_logPath, True, System.Text.Encoding.Default)
            sw.WriteLine(logText)

            sw.Close()

        Catch
        End Try
        sw = Nothing
        GC.Collect()

    End Sub

    ' =========================================================================
#Region "Form Event Handler"

    ' -------------------------------------------------------------------------
    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim value As String
        Dim loop1 As Integer
        ' Compares the stored key with AppValue.LicenseKey. On a mismatch the dialog result
        ' decides: Yes stores the key so the dialog is not shown again, No continues this session
        ' without storing it, and Cancel closes the form.
        value = _ini.GetValue(Me.Name, "LicenseKey", "")
        If (value <> AppValue.LicenseKey) Then
            Dim dr As DialogResult
            Dim form As New FormDlgLicense(AppValue.LicenseKey)
            dr = form.ShowDialog(Me)
            Select Case dr
                Case System.Windows.Forms.DialogResult.Yes
                    _ini.WriteValue(Me.Name, "LicenseKey", AppValue.LicenseKey)
                Case System.Windows.Forms.DialogResult.No
                Case System.Windows.Forms.DialogResult.Cancel
                    ' The flag must be set before Close so that FormMain_Closing returns without
                    ' writing settings from a half-built form.
                    _directCloseRequested = True
                    Me.Close()
            End Select
        End If

        ' Makes sure the page folder and the log file exist before any page is loaded or a line is
        ' appended.
        If (Directory.Exists(_dataFolderPath) = False) Then
            Directory.CreateDirectory(_dataFolderPath)
        End If
        If (File.Exists(_logPath) = False) Then
            File.Create(_logPath).Close()
        End If
        GC.Collect()

        _fs.RestoreLocation(Me)
        ' Array setup must come before cloning, because the clone loop writes into the same arrays
        ' from slot 2 on.
        setupArrayValue()
        ' Every cloned send button below is given this same Font object, so the reference
        ' comparison in the Leave handlers can tell a highlighted button (holding a bold copy)
        ' from a normal one.
        _buttonSendFont = buttonSend1.Font

        ' ------
        ' 必要なコントロールの複製・配置
        ' ------
        Dim offsetY As Integer = labelContents1_1.Height + 1
        ' Rows are spaced one label height plus 1 pixel apart, starting below row 1. With a
        ' 20-pixel label, row 2 sits 21 pixels below row 1 and row 25 sits 24 x 21 = 504 pixels
        ' below it.
        Dim top As Integer = labelContents1_1.Top + offsetY
        For loop1 = 2 To 25

            ' -------------
            ' 項目（１段目）
            Dim textContents1 As New TextBox()
            textContents1.Name = "textContents1" + loop1.ToString()
            textContents1.BackColor = textContents1_1.BackColor
            textContents1.Anchor = textContents1_1.Anchor
            textContents1.BorderStyle = textContents1_1.BorderStyle
            textContents1.Size = textContents1_1.Size
            textContents1.Left = textContents1_1.Left
            ' Text boxes are placed 4 pixels below the row top and the send button 1 pixel below
            ' it, while labels use the row top itself.
            textContents1.Top = top + 4
            textContents1.ImeMode = textContents1_1.ImeMode
            panelContents1.Controls.Add(textContents1)
            _textContents1(loop1) = textContents1
            ' Cloned boxes share the designer row's Enter and Leave handlers, which find the row
            ' by scanning the arrays.
            AddHandler _textContents1(loop1).Enter, AddressOf Me.textContents_Enter
            AddHandler _textContents1(loop1).Leave, AddressOf Me.textContents_Leave

            ' -------------
            ' 項目（１段目）用ラベル
            Dim labelContents1 As New Label()
            labelContents1.Name = "labelContents1" + loop1.ToString()
            labelContents1.BackColor = labelContents1_1.BackColor
            labelContents1.Anchor = labelContents1_1.Anchor
            labelContents1.Size = labelContents1_1.Size
            labelContents1.Left = labelContents1_1.Left
            labelContents1.Top = top
            panelContents1.Controls.Add(labelContents1)

            ' -------------
            ' 項目（２段目）
            Dim textContents2 As New TextBox()
            textContents2.Name = "textContents2" + loop1.ToString()
            textContents2.BackColor = textContents2_1.BackColor
            textContents2.Anchor = textContents2_1.Anchor
            textContents2.BorderStyle = textContents2_1.BorderStyle
            textContents2.Size = textContents2_1.Size
            textContents2.Left = textContents2_1.Left
            textContents2.Top = top + 4
            textContents2.ImeMode = textContents2_1.ImeMode
            panelContents2.Controls.Add(textContents2)
            _textContents2(loop1) = textContents2
            AddHandler _textContents2(loop1).Enter, AddressOf Me.textContents_Enter
            AddHandler _textContents2(loop1).Leave, AddressOf Me.textContents_Leave


            ' -------------
            ' 項目（２段目）用ラベル
            Dim labelContents2 As New Label()
            labelContents2.Name = "labelContents2" + loop1.ToString()
            labelContents2.BackColor = labelContents2_1.BackColor
            labelContents2.Anchor = labelContents2_1.Anchor
            labelContents2.Size = labelContents2_1.Size
            labelContents2.Left = labelContents2_1.Left
            labelContents2.Top = top
            panelContents2.Controls.Add(labelContents2)

            ' -------------
            ' 送信ボタン
            Dim buttonSend As New Button()
            buttonSend.Name = "buttonSend" + loop1.ToString()
            buttonSend.BackColor = buttonSend1.BackColor
            buttonSend.Anchor = buttonSend1.Anchor
            buttonSend.Font = buttonSend1.Font
            buttonSend.Text = buttonSend1.Text
            buttonSend.TabStop = buttonSend1.TabStop
            buttonSend.Enabled = buttonSend1.Enabled
            buttonSend.Size = buttonSend1.Size
            buttonSend.Left = buttonSend1.Left
            buttonSend.Top = top + 1
            buttonSend.Cursor = buttonSend1.Cursor
            buttonSend.FlatStyle = buttonSend1.FlatStyle
            panelContents2.Controls.Add(buttonSend)
            ' The button is stored at its row number so that buttonSend_Click can map the clicked
            ' button back to the row whose second column it dials.
            _buttonSend(loop1) = buttonSend
            AddHandler _buttonSend(loop1).Enter, AddressOf Me.buttonSend_Enter
            AddHandler _buttonSend(loop1).Click, AddressOf Me.buttonSend_Click

            ' -------------
            ' 送信マーク用ラベル
            Dim labelSend As New Label()
            labelSend.Name = "labelSend" + loop1.ToString()
            labelSend.BackColor = labelSend1.BackColor
            labelSend.Anchor = labelSend1.Anchor
            labelSend.Size = labelSend1.Size
            labelSend.Left = labelSend1.Left
            labelSend.Top = top
            labelSend.Cursor = labelSend1.Cursor
            panelContents2.Controls.Add(labelSend)

            top = top + offsetY
        Next

        ' -----
        ' メモリーダイレクトボタンの複製2〜20
        Dim offsetX As Integer
        ' Direct buttons are laid 34 pixels apart to the right of button 1: button 2 at +34 and
        ' button 20 at +19 x 34 = +646.
        offsetX = buttonMemoryDirect1.Left + 34
        For loop1 = 2 To 20
            Dim buttonMemoryDirect As New System.Windows.Forms.Button
            buttonMemoryDirect.Name = "buttonMemoryDirect" + loop1.ToString()
            buttonMemoryDirect.BackColor = buttonMemoryDirect1.BackColor
            buttonMemoryDirect.Font = buttonMemoryDirect1.Font
            ' The caption is the page number, which buttonMemoryDirect_Click parses back into the
            ' combo index.
            buttonMemoryDirect.Text = loop1.ToString()
            buttonMemoryDirect.TabStop = buttonMemoryDirect1.TabStop
            buttonMemoryDirect.Enabled = buttonMemoryDirect1.Enabled
            buttonMemoryDirect.Size = buttonMemoryDirect1.Size
            buttonMemoryDirect.Left = offsetX
            buttonMemoryDirect.Top = buttonMemoryDirect1.Top
            buttonMemoryDirect.FlatStyle = buttonMemoryDirect1.FlatStyle
            panelMemoryDirect.Controls.Add(buttonMemoryDirect)
            _buttonMemoryDirect(loop1) = buttonMemoryDirect
            AddHandler buttonMemoryDirect.Click, AddressOf Me.buttonMemoryDirect_Click
            offsetX = offsetX + 34
        Next

        ' -----
        ' シグナルタイプ
        value = _ini.GetValue(Me.Name, "SignalType", "0")
        ' Any stored value other than "0" selects pulse.
        If (value = "0") Then
            radioTone.Checked = True
        Else
            radioPulse.Checked = True
        End If

        ' -----
        ' ポート番号（１）
        Dim returnOpenPort As Boolean

        ' -----
        ' ポート番号（２）コンボボックス
        comboPort.Items.Clear()
        comboPort.Items.Add("----")
        ' Probes COM1 to COM256 and lists only the ports for which OpenPort returns True, closing
        ' each one at once. Entry 0, "----", stands for no port, and the connect radios stay
        ' disabled while it is selected.
        For loop1 = 1 To 256
            _comm.PortNumber = loop1
            returnOpenPort = _comm.OpenPort()
            If (returnOpenPort = True) Then
                comboPort.Items.Add("COM" + loop1.ToString)
                _comm.ClosePort()
            End If
        Next
        comboPort.SelectedIndex = 0
        ' The saved value is a list position, not a port name, so it lands on whatever port now
        ' sits at that position; a non-number or out-of-range value is swallowed and leaves "----"
        ' selected.
        value = _ini.GetValue(Me.Name, "PortIndex", "0")
        Try
            comboPort.SelectedIndex = System.Int32.Parse(value)
        Catch
        End Try

        ' -----
        ' モード
        value = _ini.GetValue(Me.Name, "ModeIndex", "0")
        Try
            ' Setting the mode index fires radioTone_CheckedChanged, which recomputes
            ' _parameterTP.
            comboMode.SelectedIndex = System.Int32.Parse(value)
        Catch
        End Try

        ' -----
        ' メモリー
        setupComboMemory()
        value = _ini.GetValue(Me.Name, "MemoryIndex", "0")
        Try
            ' Selecting a page fires comboMemory_SelectedIndexChanged, which loads that page's
            ' text; a bad stored value is ignored.
            comboMemory.SelectedIndex = System.Int32.Parse(value)
        Catch
        End Try

        ' -----
        ' スプリットの位置
        value = _ini.GetValue(Me.Name, "SplitPosition", "150")
        Try
            ' An invalid stored split position is ignored, and the designer value stays.
            splitterContents.SplitPosition = System.Int32.Parse(value)
        Catch
        End Try

        ' -----
        ' 項目（単発）の設定
        setupContentsText()

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub FormMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' After a cancelled license dialog nothing is saved, so the stored settings stay as they
        ' were.
        If (_directCloseRequested = True) Then Return

        _fs.SaveLocation(Me)
        _comm.ClosePort()

        ' Signal type is stored as "0" for tone and "1" for pulse, matching the test in
        ' FormMain_Load.
        If (radioTone.Checked = True) Then
            _ini.WriteValue(Me.Name, "SignalType", "0")
        Else
            _ini.WriteValue(Me.Name, "SignalType", "1")
        End If
        _ini.WriteValue(Me.Name, "PortIndex", comboPort.SelectedIndex.ToString())
        _ini.WriteValue(Me.Name, "ModeIndex", comboMode.SelectedIndex.ToString())
        ' Combo positions are stored as-is; with "----" selected, PortIndex is written as 0.
        _ini.WriteValue(Me.Name, "MemoryIndex", comboMemory.SelectedIndex.ToString())
        _ini.WriteValue(Me.Name, "SplitPosition", splitterContents.SplitPosition.ToString())

        ' Saves the page currently on screen, which _oldMemoryNum names after the last page
        ' switch.
        saveContentsText()

    End Sub
#End Region
    ' =========================================================================
#Region "Menu Event Handler"

    ' -------------------------------------------------------------------------
    Private Sub menuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFileExit.Click

        Me.Close()

    End Sub

    ' -------------------------------------------------------------------------
    Private Sub menuToolContentsClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuToolContentsClear.Click

        Dim message As String = "Do you permit clearing the text in the current page?    "
        Dim result As DialogResult = MessageBox.Show(message, "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If (result = DialogResult.Yes) Then
            Dim loop1 As Integer
            ' Only the boxes are cleared; the page file changes when the page is saved on the next
            ' page switch or at close.
            For loop1 = 1 To 25
                _textContents1(loop1).Clear()
                _textContents2(loop1).Clear()
            Next
        End If

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub menuToolLogOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuToolLogOpen.Click

        ' Recreates an empty log if it is missing, so that Process.Start opens an existing file
        ' with its associated program.
        If (File.Exists(_logPath) = False) Then
            File.Create(_logPath).Close()
        End If
        GC.Collect()
        System.Diagnostics.Process.Start(_logPath)

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub menuToolLogClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuToolLogClear.Click

        Dim message As String = "Do you permit clearing the log?    "
        Dim result As DialogResult = MessageBox.Show(message, "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If (result = DialogResult.Yes) Then
            ' Clearing deletes the file and recreates it empty, so later appends and the Open
            ' command still find a log.
            File.Delete(_logPath)
            GC.Collect()
            If (File.Exists(_logPath) = False) Then
                File.Create(_logPath).Close()
            End If
            GC.Collect()
        End If

    End Sub

    ' -------------------------------------------------------------------------
    Private Sub menuHelpReadme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuHelpReadme.Click

        Try
            ' A missing readme or a failed launch shows a message instead of raising an error.
            System.Diagnostics.Process.Start(Application.StartupPath + "\Readme_En.txt")
        Catch
            Dim message As String = "Readme file is not found.    "
            MessageBox.Show(message, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub menuHelpWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuHelpWebsite.Click

        Try
            ' Launch failures are ignored.
            System.Diagnostics.Process.Start("http://www.dialtools.example/en/")
        Catch
        End Try

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub menuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuHelpAbout.Click

        Dim form As New FormDlgAbout()
        form.ShowDialog(Me)

    End Sub

#End Region
    ' =========================================================================
#Region "Tab Event Handler"

    ' =========================================================================
#Region "Connect"

    ' -------------------------------------------------------------------------
    ' ラジオボタンのアクティブ・非アクティブ
    ' -------------------------------------------------------------------------
    Private Sub radioConnectOpen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioConnectOpen.CheckedChanged

        Dim returnValue As Boolean = True
        Dim message As String
        Dim loop1 As Integer

        ' Focus is parked on textDummy; its Leave handler later clears any send-button highlight.
        textDummy.Focus()

        ' The handler runs both when this radio is checked and when it is unchecked, so the Else
        ' branch is the disconnect path.
        If (radioConnectOpen.Checked = True) Then

            ' The port number comes from the combo text minus its "COM" prefix, so "COM3" gives 3;
            ' the radios are enabled only while a probed port is selected.
            Cursor.Current = Cursors.WaitCursor

            ' ------
            ' ポートのオープン
            ' ------
            _comm.PortNumber = System.Int32.Parse(comboPort.Text.Substring(3))
            ' If the port cannot be opened, the user is told and the Close radio is checked
            ' instead.
            returnValue = _comm.OpenPort()

            ' ------
            ' アクセス確認
            ' ------
            If (returnValue = False) Then
                message = "Cannot open the port " + comboPort.Text + ". Please change the port.    "
                MessageBox.Show(message, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information)
                radioConnectClose.Checked = True
                Exit Sub
            End If
            ' Drops stale input so that the reply read below belongs to this command. V1 asks for
            ' verbose result codes and Q0 for result codes to be sent, so a working modem answers
            ' with text containing OK.
            _comm.ClearReadBuffer()
            _comm.WriteText("ATV1Q0" + ControlChars.Cr)

            Dim prev As Cursor = Cursor.Current
            ' DoEvents lets pending messages run during the wait and can reset the wait cursor, so
            ' the cursor is saved and put back around it.
            Application.DoEvents()
            Cursor.Current = prev

            ' ------
            ' 通信確認
            ' ------
            System.Threading.Thread.Sleep(1000)
            Dim responseText As String
            responseText = _comm.ReadText()
            ' The reply is read once after a fixed one-second pause; a null reply or one without
            ' OK counts as no modem, and the port is closed again. On success an ATD carrying only
            ' the modifier letters is sent, and its trailing semicolon keeps the modem in command
            ' mode, so each later ATD from the keypad or the rows dials more digits on the same
            ' call.
            If (responseText IsNot Nothing) AndAlso (0 <= responseText.IndexOf("OK")) Then

                ' ------
                ' 発信
                ' ------
                _comm.WriteText("ATD" + _parameterTP + ";" + ControlChars.Cr)

                ' ------
                ' ダイアルパッドボタン　アクティブ
                ' ------
                For loop1 = 0 To 11
                    ' Keypad and row send buttons are enabled only after the modem has answered,
                    ' and they are disabled again on disconnect.
                    _buttonNumber(loop1).Enabled = True
                Next

                ' ------
                ' 項目（単発）　アクティブ
                ' ------
                For loop1 = 1 To 25
                    _buttonSend(loop1).Enabled = True
                Next

            Else
                _comm.ClosePort()
                message = "Cannot communicate with the modem.    "
                MessageBox.Show(message, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information)
                radioConnectClose.Checked = True
            End If

        Else

            ' ------
            ' ハングアップ
            ' ------
            _comm.WriteText("ATH" + ControlChars.Cr)
            _comm.ClosePort()

            ' ------
            ' ダイアルパッドボタン　非アクティブ
            ' ------
            For loop1 = 0 To 11
                _buttonNumber(loop1).Enabled = False
            Next

            ' ------
            ' 項目（単発）　非アクティブ
            ' ------
            For loop1 = 1 To 25
                _buttonSend(loop1).Enabled = False
            Next

        End If

        Cursor.Current = Cursors.Default

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub buttonNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonNumber0.Click, buttonNumber1.Click, buttonNumber2.Click, buttonNumber3.Click, buttonNumber4.Click, buttonNumber5.Click, buttonNumber6.Click, buttonNumber7.Click, buttonNumber8.Click, buttonNumber9.Click, buttonAsterisk.Click, buttonSharp.Click

        textDummy.Focus()
        ' Each keypad button's Tag holds the single dial character it sends; for example, Tag "5"
        ' sends "ATDT5;" when _parameterTP is "T".
        Dim button As Button = DirectCast(sender, Button)
        ' Update repaints the button at once, so its pressed look shows before the serial write.
        button.Update()

        ' Without a connection the key is still logged, but nothing is sent.
        If (radioConnectOpen.Checked = True) Then
            _comm.WriteText("ATD" + _parameterTP + button.Tag.ToString + ";" + ControlChars.Cr)
        End If

        ' Log lines are a yyyy-MM-dd HH:mm:ss timestamp, two spaces, then the dialled text.
        Me.appendLog(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "  " + button.Tag.ToString)

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub comboPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboPort.SelectedIndexChanged

        Dim enabledFlag As Boolean
        ' Index 0 is the "----" placeholder, so connecting is only possible with a probed port
        ' selected.
        If (0 < comboPort.SelectedIndex) Then
            enabledFlag = True
        Else
            enabledFlag = False
        End If

        radioConnectOpen.Enabled = enabledFlag
        radioConnectClose.Enabled = enabledFlag

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub radioTone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioTone.CheckedChanged, comboMode.SelectedIndexChanged

        textDummy.Focus()
        ' Maps signal type and mode to the modifier letters: tone with mode 0 gives "PT", tone
        ' otherwise "T", pulse with mode 0 "TP", and pulse otherwise "P". P and T are the Hayes
        ' pulse and tone dial modifiers.
        If (radioTone.Checked = True) Then
            If (comboMode.SelectedIndex = 0) Then
                _parameterTP = "PT"
            Else
                _parameterTP = "T"
            End If
        Else
            If (comboMode.SelectedIndex = 0) Then
                _parameterTP = "TP"
            Else
                _parameterTP = "P"
            End If
        End If

    End Sub
#End Region
    ' =========================================================================
#Region "Memory"

    ' -------------------------------------------------------------------------
    Private Sub comboMemory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboMemory.SelectedIndexChanged

        ' The combo index is 0-based and pages are 1-based, so item 6 is page 7.
        _newMemoryNum = comboMemory.SelectedIndex + 1

        comboMemory.Update()
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' Order matters here: the old page must be saved before the new one is loaded into the
        ' same boxes, or edits to the old page would be lost, and _oldMemoryNum is only advanced
        ' afterwards.
        saveContentsText()
        setupContentsText()
        setupMemoryDirectButton()

        Cursor.Current = Cursors.Default
        _oldMemoryNum = comboMemory.SelectedIndex + 1

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub textMemoryEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textMemoryEdit.KeyDown

        ' Enter moves focus to the page combo, which fires textMemoryEdit_Leave and so commits the
        ' name.
        If (e.KeyCode = Keys.Enter) Then
            comboMemory.Focus()
        End If

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub textMemoryEdit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textMemoryEdit.KeyPress

        If (e.KeyChar = ControlChars.Cr) Then
            ' Swallowing the carriage-return key press stops the single-line box from handling
            ' Enter itself.
            e.Handled = True
        End If

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub textMemoryEdit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles textMemoryEdit.Leave

        ' The name is stored as Memory_NNN for the selected page, e.g. Memory_007 for index 6. The
        ' combo is then rebuilt from the settings file and the old index restored, which runs the
        ' page-switch handler again.
        Dim page As Integer = comboMemory.SelectedIndex + 1
        Dim key As String = "Memory_" + page.ToString("000")
        _ini.WriteValue(Me.Name, key, textMemoryEdit.Text)
        Dim index As Integer = comboMemory.SelectedIndex
        setupComboMemory()
        comboMemory.SelectedIndex = index
        textMemoryEdit.Visible = False

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub buttonMemoryEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMemoryEdit.Click

        textMemoryEdit.Visible = True
        ' Strips the six-character "[NNN] " prefix, so "[007] Home" is edited as "Home".
        textMemoryEdit.Text = comboMemory.Text.Substring(6)
        textMemoryEdit.Focus()
        textMemoryEdit.SelectAll()

    End Sub

#End Region
    ' =========================================================================
#Region "Contents"

    ' -------------------------------------------------------------------------
    Private Sub textContents_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textContents1_1.Enter, textContents2_1.Enter

        Dim loop1 As Integer
        For loop1 = 1 To 25
            ' Finds the row whose box got focus and shows that row's send button in red with a
            ' bold copy of its font.
            If ((sender Is _textContents1(loop1)) OrElse (sender Is _textContents2(loop1))) Then
                _buttonSend(loop1).ForeColor = Color.Red
                Dim boldFont As New Font(_buttonSend(loop1).Font.Name, _buttonSend(loop1).Font.Size, FontStyle.Bold)
                _buttonSend(loop1).Font = boldFont
            End If
        Next

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub textContents_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textContents1_1.Leave, textContents2_1.Leave

        Dim loop1 As Integer
        For loop1 = 1 To 25
            _buttonSend(loop1).ForeColor = SystemColors.ControlText
            ' Only buttons that are not holding the shared regular font carry a bold copy, which
            ' is swapped back and then disposed.
            If (_buttonSend(loop1).Font IsNot _buttonSendFont) Then
                Dim boldFont As Font = _buttonSend(loop1).Font
                _buttonSend(loop1).Font = _buttonSendFont
                boldFont.Dispose()
            End If
        Next

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub buttonSend_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSend1.Enter

        Dim loop1 As Integer
        For loop1 = 1 To 25
            ' Highlights a send button when it gets focus, the same way a row's text box does.
            If (sender Is _buttonSend(loop1)) Then
                _buttonSend(loop1).ForeColor = Color.Red
                Dim boldFont As New Font(_buttonSend(loop1).Font.Name, _buttonSend(loop1).Font.Size, FontStyle.Bold)
                _buttonSend(loop1).Font = boldFont
            End If
        Next

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub buttonSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSend1.Click

        Dim loop1 As Integer
        ' index starts at 1, so an unmatched sender dials row 1.
        Dim index As Integer = 1
        Dim sendText As String
        Dim button As Button = DirectCast(sender, Button)
        ' Moving focus to textDummy keeps the highlight on until textDummy loses focus, when
        ' textDummy_Leave clears it.
        textDummy.Focus()
        button.Update()

        For loop1 = 1 To 25
            If (sender Is _buttonSend(loop1)) Then
                index = loop1
                Exit For
            End If
        Next
        ' Only the second column is dialled, filtered by getDialText; an empty result still sends
        ' ATD with just the modifier letters.
        sendText = Me.getDialText(_textContents2(index).Text)
        If (radioConnectOpen.Checked = True) Then
            _comm.WriteText("ATD" + _parameterTP + sendText + ";" + ControlChars.Cr)
        End If
        Me.appendLog(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "  " + sendText)

    End Sub
#End Region
    ' =========================================================================
#Region "Memory Direct"

    ' -------------------------------------------------------------------------
    Private Sub buttonMemoryDirect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMemoryDirect1.Click

        Dim button As Button = DirectCast(sender, Button)
        ' The button caption is the page number, so button 5 selects combo index 4 and the
        ' page-switch handler loads page 5.
        Dim page As Integer = System.Int32.Parse(button.Text)
        comboMemory.SelectedIndex = page - 1
        textDummy.Focus()

    End Sub
    ' -------------------------------------------------------------------------
    Private Sub textDummy_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles textDummy.Leave

        Dim loop1 As Integer
        ' Same reset as in textContents_Leave: every row goes back to the normal color and the
        ' regular font, and the bold copies are disposed.
        For loop1 = 1 To 25
            _buttonSend(loop1).ForeColor = SystemColors.ControlText
            If (_buttonSend(loop1).Font IsNot _buttonSendFont) Then
                Dim boldFont As Font = _buttonSend(loop1).Font
                _buttonSend(loop1).Font = _buttonSendFont
                boldFont.Dispose()
            End If
        Next

    End Sub

#End Region
#End Region

End Class
#End Region
End Namespace

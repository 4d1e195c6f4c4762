Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports Xunit

Namespace DialPad.Tests
''' <summary>
''' One test a job, through FormMain as the program joins it.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' This test runs without a modem. It checks the licence step and the size of the grid that the
    ''' other tests index into.
    ''' </summary>
    <Fact>
    Public Sub Start_ShowsLicenceThenMainWindowWithRowsAndDirectButtons()

        Using s As New Session(False)
            s.Open()
            Assert.True(s.LicenceShown)
            Assert.True(s.MainForm.Visible)
            ' There are 25 row boxes and 20 page buttons. Tests below use data(25) and direct(20),
            ' and skip element 0 of the arrays, so element 0 is not one of these rows.
            Assert.Equal(25, s.GetMember(Of Panel)("panelContents2").Controls.OfType(Of TextBox)().Count())
            Assert.Equal(20, s.GetMember(Of Panel)("panelMemoryDirect").Controls.OfType(Of Button)().Count())
        End Using

    End Sub

    ''' <summary>
    ''' Only a session with a modem starts the script that makes COM7 appear, so only then must the
    ''' port list contain that name.
    ''' </summary>
    <Fact>
    Public Sub PortList_ListsTheModemPort()

        Using s As New Session(True)
            s.Open()
            Assert.Contains(Modem.PortName, s.GetMember(Of ComboBox)("comboPort").Items.Cast(Of String)())
        End Using

    End Sub

    <Fact>
    Public Sub Connect_InitialisesModemAndEnablesButtons()

        Using s As New Session(True)
            s.Open()
            s.Connect()
            ' Commands(2) waits until two lines have arrived. The first is the initialisation
            ' line. The second is "ATD" plus _parameterTP and ";" with no digits, here prefix PT.
            Assert.Equal(New String() {"ATV1Q0", "ATDPT;"}, s.Modem.Commands(2))
            ' Element 0 of _buttonSend is left out of the check; only the row buttons must become
            ' enabled.
            Assert.All(s.GetMember(Of Button())("_buttonNumber"), Sub(b) Assert.True(b.Enabled))
            Assert.All(s.GetMember(Of Button())("_buttonSend").Skip(1), Sub(b) Assert.True(b.Enabled))
        End Using

    End Sub

    <Fact>
    Public Sub Keypad_DialsKeyAndLogsItWithTime()

        Using s As New Session(True)
            s.Open()
            s.Connect()
            s.GetMember(Of Button)("buttonNumber5").PerformClick()
            ' Commands(3) waits for a third line. A keypad digit is sent after the same prefix and
            ' closed with ";".
            Assert.Equal("ATD" + s.GetMember(Of String)("_parameterTP") + "5;", s.Modem.Commands(3).Last())
            ' Each log line is a yyyy-MM-dd HH:mm:ss time, then two spaces, then what was dialled.
            Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d  5$", s.LogLines().Last())
        End Using

    End Sub

    <Fact>
    Public Sub RowSend_DialsOnlyDialCharactersOfTheRow()

        Using s As New Session(True)
            s.Open()
            s.Connect()
            ' From "03-1234 (ext.5)*#" only digits, * and # are kept, in order: 0,3,1,2,3,4,5,*,#
            ' gives 0312345*#. The hyphen, spaces, brackets, letters and dot are dropped.
            s.GetMember(Of TextBox())("_textContents2")(3).Text = "03-1234 (ext.5)*#"
            s.GetMember(Of Button())("_buttonSend")(3).PerformClick()
            Assert.Equal("ATD" + s.GetMember(Of String)("_parameterTP") + "0312345*#;", s.Modem.Commands(3).Last())
            Assert.EndsWith("  0312345*#", s.LogLines().Last())
        End Using

    End Sub

    <Fact>
    Public Sub ToneAndPulse_WithModeGiveTheDialPrefix()

        Using s As New Session(True)
            ' Settings written before Open are read at start. SignalType=1 with ModeIndex=0 makes
            ' the connect line ATDTP;.
            File.WriteAllLines(Session.SettingsPath, New String() {"[FormMain]", "SignalType=1", "ModeIndex=0"})
            s.Open()
            s.Connect()
            Assert.Equal("ATDTP;", s.Modem.Commands(2).Last())
            Dim mode As ComboBox = s.GetMember(Of ComboBox)("comboMode")
            Dim count As Integer = 2
            ' A mode change alone, and a Tone/Pulse change alone, each give the new prefix.
            For Each stepValues As String() In {New String() {"1", "radioPulse", "P"}, New String() {"1", "radioTone", "T"}, New String() {"0", "radioTone", "PT"}, New String() {"0", "radioPulse", "TP"}}
                ' Mode 1 with Pulse gives P and mode 1 with Tone gives T. Mode 0 with Tone gives
                ' PT and mode 0 with Pulse gives TP, so mode 0 sends two letters with the chosen
                ' one last.
                mode.SelectedIndex = Integer.Parse(stepValues(0))
                s.GetMember(Of RadioButton)(stepValues(1)).PerformClick()
                s.GetMember(Of Button)("buttonNumber1").PerformClick()
                ' count follows the transcript length: two lines from connecting, then one more
                ' per dial.
                count += 1
                Assert.Equal("ATD" + stepValues(2) + "1;", s.Modem.Commands(count).Last())
            Next
        End Using

    End Sub

    <Fact>
    Public Sub Disconnect_HangsUpAndDisablesButtons()

        Using s As New Session(True)
            s.Open()
            s.Connect()
            ' Clicking the close radio sends ATH and turns both sets of buttons off again.
            s.GetMember(Of RadioButton)("radioConnectClose").PerformClick()
            Assert.Equal("ATH", s.Modem.Commands(3).Last())
            Assert.All(s.GetMember(Of Button())("_buttonNumber"), Sub(b) Assert.False(b.Enabled))
            Assert.All(s.GetMember(Of Button())("_buttonSend").Skip(1), Sub(b) Assert.False(b.Enabled))
        End Using

    End Sub

    <Fact>
    Public Sub Pages_SaveOldPageLoadNewPageAndMarkDirectButton()

        Using s As New Session(False)
            Directory.CreateDirectory(Session.DataFolder)
            ' Page 2's file is written before Open. The key 1_01 fills _textContents1 row 1, as
            ' the Office check below shows.
            File.WriteAllLines(Path.Combine(Session.DataFolder, "002.ini"), New String() {"[FormMain]", "1_01=Office"})
            s.Open()
            Dim memo As TextBox() = s.GetMember(Of TextBox())("_textContents1")
            Dim direct As Button() = s.GetMember(Of Button())("_buttonMemoryDirect")
            memo(1).Text = "Home"
            ' Changing pages first saves page 1's rows to 001.ini, then loads 002.ini into the
            ' rows. Only the current page's button turns red.
            direct(2).PerformClick()
            Assert.Contains("1_01=Home", File.ReadAllLines(Path.Combine(Session.DataFolder, "001.ini")))
            Assert.Equal("Office", memo(1).Text)
            Assert.Equal(Color.Red, direct(2).ForeColor)
            Assert.Equal(SystemColors.ControlText, direct(1).ForeColor)
            ' Button 20 selects comboMemory index 19: the buttons count from 1 and the combo from
            ' 0.
            direct(20).PerformClick()
            Assert.Equal(19, s.GetMember(Of ComboBox)("comboMemory").SelectedIndex)
            Assert.Equal(Color.Red, direct(20).ForeColor)
        End Using

    End Sub

    <Fact>
    Public Sub PageName_EditAndEnterStoreAndShowIt()

        Using s As New Session(False)
            s.Open()
            Dim edit As TextBox = s.GetMember(Of TextBox)("textMemoryEdit")
            s.GetMember(Of Button)("buttonMemoryEdit").PerformClick()
            edit.Text = "Office"
            ' The KeyDown handler is called through reflection with an Enter key, as no
            ' PerformClick exists for keys. DoEvents lets queued messages run before the checks.
            CallMember(s.MainForm, "textMemoryEdit_KeyDown", edit, New KeyEventArgs(Keys.Enter))
            Application.DoEvents()
            ' The page name is stored in the main settings file under Memory_001. The first combo
            ' item then reads "[001] Office" and the edit box hides.
            Assert.Contains("Memory_001=Office", File.ReadAllLines(Session.SettingsPath))
            Assert.Equal("[001] Office", s.GetMember(Of ComboBox)("comboMemory").Items(0))
            Assert.False(edit.Visible)
        End Using

    End Sub

    <Fact>
    Public Sub ClearCurrentPage_AnsweredYesEmptiesRows()

        Using s As New Session(False)
            s.Open()
            Dim memo As TextBox() = s.GetMember(Of TextBox())("_textContents1")
            Dim data As TextBox() = s.GetMember(Of TextBox())("_textContents2")
            memo(1).Text = "Home"
            data(25).Text = "0123"
            ' The Yes answer is armed before the menu click because the confirmation box is modal:
            ' PerformClick does not return until the timer answers it.
            AnswerMessage(DialogResult.Yes, New List(Of String)())
            s.GetMember(Of MenuItem)("menuToolContentsClear").PerformClick()
            Assert.All(memo.Skip(1).Concat(data.Skip(1)), Sub(t) Assert.Equal("", t.Text))
        End Using

    End Sub

    <Fact>
    Public Sub ClearLog_AnsweredYesEmptiesLogAndLoggingGoesOn()

        Using s As New Session(True)
            s.Open()
            s.Connect()
            s.GetMember(Of Button)("buttonNumber5").PerformClick()
            AnswerMessage(DialogResult.Yes, New List(Of String)())
            s.GetMember(Of MenuItem)("menuToolLogClear").PerformClick()
            ' Clearing leaves an empty log file rather than none. The next dial then adds exactly
            ' one line.
            Assert.Empty(s.LogLines())
            s.GetMember(Of Button)("buttonNumber6").PerformClick()
            Assert.EndsWith("  6", s.LogLines().Single())
        End Using

    End Sub

    <Fact>
    Public Sub About_ShowsNameVersionAndEdition()

        Using s As New Session(False)
            s.Open()
            Dim shown As String = Nothing
            ' The labels are read inside the timer, while the About dialog is still open, and OK
            ' is clicked from there too.
            WhenShown(Function(f) TypeOf f Is FormDlgAbout,
                      Sub(f)
                          ' All label texts are joined with "|", so each Contains below finds one
                          ' label's text.
                          shown = String.Join("|", f.Controls.OfType(Of Label)().Select(Function(l) l.Text))
                          Ui.Click(f, "OK")
                      End Sub)
            s.GetMember(Of MenuItem)("menuHelpAbout").PerformClick()
            Assert.Contains("Dial Pad", shown)
            Assert.Contains(GetType(FormMain).Assembly.GetName().Version.ToString(), shown)
            Assert.Contains(AppEdition.LightEdition, shown)
        End Using

    End Sub

    <Fact>
    Public Sub Exit_SavesSettingsAndNextStartShowsThem()

        Using s As New Session(True)
            s.Open()
            ' Port, mode, signal type, page, one row, the splitter and the window position are all
            ' changed, so that one exit shows each of them is saved.
            s.GetMember(Of ComboBox)("comboPort").SelectedIndex = 1
            s.GetMember(Of ComboBox)("comboMode").SelectedIndex = 1
            s.GetMember(Of RadioButton)("radioPulse").PerformClick()
            s.GetMember(Of ComboBox)("comboMemory").SelectedIndex = 2
            s.GetMember(Of TextBox())("_textContents2")(4).Text = "0123"
            s.GetMember(Of Splitter)("splitterContents").SplitPosition = 200
            s.MainForm.Location = New Point(100, 120)
            ' Exit disposes the form. The second Open in the same Session builds a new FormMain
            ' that reads back the files the first one wrote.
            s.GetMember(Of MenuItem)("menuFileExit").PerformClick()
            Assert.True(s.MainForm.IsDisposed)

            s.Open()
            Assert.True(s.GetMember(Of RadioButton)("radioPulse").Checked)
            Assert.Equal(1, s.GetMember(Of ComboBox)("comboPort").SelectedIndex)
            Assert.Equal(1, s.GetMember(Of ComboBox)("comboMode").SelectedIndex)
            Assert.Equal(2, s.GetMember(Of ComboBox)("comboMemory").SelectedIndex)
            Assert.Equal("0123", s.GetMember(Of TextBox())("_textContents2")(4).Text)
            Assert.Equal(200, s.GetMember(Of Splitter)("splitterContents").SplitPosition)
            Assert.Equal(New Point(100, 120), s.MainForm.Location)
        End Using

    End Sub

End Class
End Namespace

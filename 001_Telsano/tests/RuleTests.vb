Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Threading
Imports Telsano.Comm
Imports Telsano.Setting
Imports Xunit

Namespace DialPad.Tests
''' <summary>
''' The rules and error paths the jobs rest on.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub LicenceDialog_RefusesWrongAndEmptyKeyThenLaterGivesNo()

        Dim messages As New List(Of String)()
        ' The dialog gets AppValue.LicenseKey, which is new at each run. Neither typed value
        ' equals it, so both Register clicks fail.
        Using dialog As New FormDlgLicense(AppValue.LicenseKey)
            WhenShown(Function(f) f Is dialog,
                      Sub(f)
                          ' Each try arms its own message answer before Register, since the error
                          ' box is modal. The dialog stays Visible because a wrong key sets no
                          ' DialogResult.
                          For Each typed As String In {"0000-0000-0000-0000", ""}
                              f.Controls.OfType(Of TextBox)().Single().Text = typed
                              AnswerMessage(DialogResult.OK, messages)
                              Ui.Click(f, "Register")
                              Assert.True(f.Visible)
                          Next
                          Ui.Click(f, "Later")
                      End Sub)
            ' ShowDialog returns only after Later, clicked from the timer, has set No.
            Assert.Equal(DialogResult.No, dialog.ShowDialog())
        End Using
        ' StopAll runs before the counts are checked, so no waiting timer answers a later test's
        ' box. One message per failed try makes two.
        StopAll()
        Assert.Equal(2, messages.Count)
        Assert.All(messages, Sub(m) Assert.Contains("not correct", m))

    End Sub

    <Fact>
    Public Sub LicenceExit_ClosesWithoutWritingSettings()

        Using s As New Session(False)
            ' Exit gives Cancel. The assertions below show that FormMain then closes during Load
            ' without writing its settings file.
            s.LicenceAnswer = "Exit"
            ' Mono's WinForms throws when Show goes on with a form closed in its Load; the program
            ' ends there all the same.
            Try
                s.Open()
            Catch ex As NullReferenceException
            End Try
            Assert.True(s.LicenceShown)
            Assert.True(s.MainForm.IsDisposed)
            Assert.False(File.Exists(Session.SettingsPath))
        End Using

    End Sub

    <Fact>
    Public Sub Connect_PortThatCannotBeOpened_ShowsMessageAndStaysDisconnected()

        Using s As New Session(True)
            s.Open()
            ' The modem process is ended before Connect, so the port cannot be opened.
            s.Modem.Dispose()
            Dim messages As New List(Of String)()
            AnswerMessage(DialogResult.OK, messages)
            s.Connect()
            Assert.Contains("Cannot open the port " + Modem.PortName, messages.Single())
            ' On failure the radio falls back to closed and the keypad stays disabled.
            Assert.True(s.GetMember(Of RadioButton)("radioConnectClose").Checked)
            Assert.All(s.GetMember(Of Button())("_buttonNumber"), Sub(b) Assert.False(b.Enabled))
        End Using

    End Sub

    <Fact>
    Public Sub Connect_ModemThatDoesNotAnswer_ShowsMessageClosesPortAndStaysDisconnected()

        Using s As New Session(True)
            s.Open()
            ' Stopped through the one-second wait for OK; let go later, as closing the port waits
            ' until the modem has taken what was sent.
            s.Modem.Signal("STOP")
            ' The 2500 ms delay outlasts the one-second wait for OK, so no reply can arrive in
            ' time.
            Dim release As New Thread(Sub()
                                          Thread.Sleep(2500)
                                          s.Modem.Signal("CONT")
                                      End Sub)
            release.Start()
            Dim messages As New List(Of String)()
            AnswerMessage(DialogResult.OK, messages)
            s.Connect()
            Assert.Contains("Cannot communicate with the modem", messages.Single())
            Assert.True(s.GetMember(Of RadioButton)("radioConnectClose").Checked)
            Assert.All(s.GetMember(Of Button())("_buttonSend").Skip(1), Sub(b) Assert.False(b.Enabled))
            ' Two reflection steps reach the form's AwCommLE and then its _port. That field must
            ' be Nothing again, which ClosePort sets.
            Assert.Null(GetMember(Of Object)(s.GetMember(Of AwCommLE)("_comm"), "_port"))
        End Using

    End Sub

    <Fact>
    Public Sub AwIni_MissingFileSectionOrKeyGivesDefault()

        ' GetTempFileName creates the file, so it is deleted first to test the missing-file case.
        Dim path As String = System.IO.Path.GetTempFileName()
        File.Delete(path)
        Dim ini As New AwIni(path)
        Assert.Equal("none", ini.GetValue("Main", "Key", "none"))
        ' Key exists only in [Other], and [Main] holds only Other. findKey stops at the next
        ' section header, so both lookups below miss.
        File.WriteAllLines(path, New String() {"[Other]", "Key=1", "[Main]", "Other=2"})
        Assert.Equal("none", ini.GetValue("Absent", "Key", "none"))
        Assert.Equal("none", ini.GetValue("Main", "Key", "none"))
        File.Delete(path)

    End Sub

    <Fact>
    Public Sub AwIni_WriteValueReplacesAddsKeyAddsSectionAndKeepsOtherLines()

        Dim path As String = System.IO.Path.GetTempFileName()
        File.WriteAllLines(path, New String() {"; note", "[Main]", "Key=1", "Kept=x", "", "[Other]", "Key=2"})
        Dim ini As New AwIni(path)
        ini.WriteValue("Main", "Key", "3")
        ini.WriteValue("Main", "New", "")
        ini.WriteValue("Added", "Key", "4")
        ' Key=1 is replaced in place. New is inserted after Kept=x, Main's last non-blank line, so
        ' the blank line still comes before [Other]. [Added] and its key are appended at the end.
        Assert.Equal(New String() {"; note", "[Main]", "Key=3", "Kept=x", "New=", "", "[Other]", "Key=2", "[Added]", "Key=4"}, File.ReadAllLines(path))
        ' An empty value after "=" reads back as "", not as the default.
        Assert.Equal("", ini.GetValue("Main", "New", "none"))
        Assert.Equal("2", ini.GetValue("Other", "Key", "none"))
        File.Delete(path)

    End Sub

    <Fact>
    Public Sub AwCommLE_MissingPortDoesNotOpenAndClosedPortIsHarmless()

        Dim comm As New AwCommLE()
        ' Port 250 is expected to be absent, so OpenPort's Catch returns False and _port stays
        ' Nothing. WriteText and ClosePort then do nothing.
        comm.PortNumber = 250
        Assert.False(comm.OpenPort())
        comm.WriteText("ATH" + ControlChars.Cr)
        comm.ClosePort()

    End Sub

End Class
End Namespace

Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports DialPad

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

Namespace DialPad.Tests
''' <summary>
''' Answers dialogs and reaches the form's private members.
''' </summary>
Friend Module Ui

    ''' <summary>
    ''' Every timer that WhenShown starts is kept here, so StopAll can stop those still waiting.
    ''' </summary>
    Private _timers As New List(Of System.Windows.Forms.Timer)

    ''' <summary>
    ''' Starts a timer that hands the first shown form that pick accepts to act, once.
    ''' </summary>
    Public Function WhenShown(ByVal pick As Func(Of Form, Boolean), ByVal act As Action(Of Form)) As System.Windows.Forms.Timer

        ' A WinForms timer ticks on the UI thread, also inside the message loop of a modal dialog
        ' or message box. act can therefore handle forms that block the test's own call.
        Dim timer As New System.Windows.Forms.Timer()
        timer.Interval = 50
        AddHandler timer.Tick, Sub()
                                   ' Only visible forms count, and the first one in OpenForms
                                   ' order that pick accepts is taken. The check repeats every 50
                                   ' ms until such a form appears.
                                   Dim found As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso pick(f))
                                   If (found Is Nothing) Then Return
                                   ' The timer is stopped before act runs. act may open a nested
                                   ' modal loop, such as Register's error box, in which this timer
                                   ' would otherwise tick again.
                                   timer.Stop()
                                   act(found)
                               End Sub
        timer.Start()
        _timers.Add(timer)
        Return timer

    End Function

    ''' <summary>
    ''' Stops the timers still waiting, so that none answers a later test's dialog.
    ''' </summary>
    Public Sub StopAll()

        ' Timers that already fired are stopped again, which has no effect.
        _timers.ForEach(Sub(t) t.Stop())
        _timers.Clear()

    End Sub

    ''' <summary>
    ''' Answers the next message box with result and keeps its text in texts.
    ''' </summary>
    Public Sub AnswerMessage(ByVal result As DialogResult, ByVal texts As List(Of String))

        ' Message boxes are picked by the window's type name, MessageBoxForm.
        WhenShown(Function(f) f.GetType().Name = "MessageBoxForm",
                  Sub(f)
                      ' The box text is gathered from every private String field of that form,
                      ' joined by spaces, so tests check it with Contains.
                      texts.Add(String.Join(" ", f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f)))))
                      ' Setting DialogResult closes the modal box, and the program's
                      ' MessageBox.Show call returns result.
                      f.DialogResult = result
                  End Sub)

    End Sub

    Public Sub Click(ByVal form As Form, ByVal text As String)

        ' First throws when no button carries exactly that text.
        form.Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()

    End Sub

    ''' <summary>
    ''' A private field, or the property that a WithEvents field stands behind.
    ''' </summary>
    Public Function GetMember(Of T)(ByVal target As Object, ByVal name As String) As T

        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        ' A field of that name is tried first. Names with no field are then looked up as
        ' non-public instance properties.
        Dim field As FieldInfo = target.GetType().GetField(name, flags)
        If (field IsNot Nothing) Then
            Return CType(field.GetValue(target), T)
        End If
        Return CType(target.GetType().GetProperty(name, flags).GetValue(target, Nothing), T)

    End Function

    Public Sub CallMember(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object)

        ' The method is found by name among non-public instance methods. args are passed to Invoke
        ' as given, so they must fit its parameters.
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)

    End Sub

End Module

''' <summary>
''' The modem stand-in from stubs/, answering on COM7 in the given folder.
''' </summary>
Friend NotInheritable Class Modem
    Implements IDisposable

    Public Const PortName As String = "COM7"
    Private ReadOnly _process As Process
    Private ReadOnly _transcript As String

    Public Sub New(ByVal folder As String)

        ' The script lies under stubs in the repository. It is given the session folder, 7 (the
        ' number in PortName) and the transcript path.
        Dim script As String = Path.Combine(Session.RepositoryFolder, "stubs", "modem.py")
        _transcript = Path.Combine(folder, "modem.txt")
        Dim info As New ProcessStartInfo("python3", """" + script + """ """ + folder + """ 7 """ + _transcript + """")
        info.UseShellExecute = False
        _process = Process.Start(info)
        Dim loop1 As Integer
        ' Waits at most 100 × 50 ms, five seconds, for a file named COM7 to appear in the folder,
        ' then goes on either way.
        For loop1 = 1 To 100
            If File.Exists(Path.Combine(folder, PortName)) Then Exit For
            Thread.Sleep(50)
        Next

    End Sub

    ''' <summary>
    ''' The command lines received, once at least count have come.
    ''' </summary>
    Public Function Commands(ByVal count As Integer) As String()

        Dim lines As String() = New String() {}
        Dim loop1 As Integer = 0
        ' Polls the transcript every 50 ms, at most 60 times (about three seconds). It returns
        ' whatever was read by then, which may be fewer than count lines.
        While (loop1 < 60) AndAlso (lines.Length < count)
            Thread.Sleep(50)
            If File.Exists(_transcript) Then lines = File.ReadAllLines(_transcript)
            loop1 += 1
        End While
        Return lines

    End Function

    Public Sub Signal(ByVal name As String)

        ' Sends the named signal with the kill command and waits until the command has finished.
        Dim info As New ProcessStartInfo("kill", "-" + name + " " + _process.Id.ToString())
        info.UseShellExecute = False
        Process.Start(info).WaitForExit()

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose

        If _process.HasExited Then Return
        ' CONT comes first, so a process that a test stopped can act on TERM. The wait for it to
        ' end is at most five seconds.
        Signal("CONT")
        Signal("TERM")
        _process.WaitForExit(5000)

    End Sub

End Class

''' <summary>
''' One run of the program: a FormMain opened past the licence dialog with Later, in a folder of
''' its own, and the files it writes removed afterwards.
''' </summary>
Friend NotInheritable Class Session
    Implements IDisposable

    ''' <summary>
    ''' Settings, log and page files sit beside the executable, not in Folder, so Dispose deletes
    ''' them by these paths after each session.
    ''' </summary>
    Public Shared ReadOnly SettingsPath As String = Path.ChangeExtension(Application.ExecutablePath, ".ini")
    Public Shared ReadOnly LogPath As String = Path.Combine(Application.StartupPath, "Log.txt")
    Public Shared ReadOnly DataFolder As String = Path.Combine(Application.StartupPath, "Data")
    Public Shared ReadOnly RepositoryFolder As String = findRepository()

    ''' <summary>
    ''' Each session gets a new folder, which the constructor makes the current directory.
    ''' </summary>
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "dialpad-" + Guid.NewGuid().ToString("N"))
    Public ReadOnly Modem As Modem
    Public MainForm As FormMain
    Public LicenceAnswer As String = "Later"
    Public LicenceShown As Boolean
    ''' <summary>
    ''' Read when the Session is created, before the constructor changes the current directory;
    ''' Dispose restores it.
    ''' </summary>
    Private ReadOnly _oldFolder As String = Environment.CurrentDirectory

    Public Sub New(ByVal withModem As Boolean)

        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        If withModem Then
            Modem = New Modem(Folder)
        End If

    End Sub

    Public Function Open() As FormMain

        LicenceShown = False
        ' The licence answer is armed before FormMain is created, because the dialog comes up
        ' while the form is being shown.
        Dim timer As System.Windows.Forms.Timer = WhenShown(Function(f) TypeOf f Is FormDlgLicense,
                                                            Sub(f)
                                                                LicenceShown = True
                                                                Ui.Click(f, LicenceAnswer)
                                                            End Sub)
        MainForm = New FormMain()
        MainForm.Show()
        Application.DoEvents()
        ' The timer is stopped after the first DoEvents, so it cannot answer a licence dialog when
        ' Open is called again.
        timer.Stop()
        Return MainForm

    End Function

    Public Function GetMember(Of T)(ByVal name As String) As T

        Return Ui.GetMember(Of T)(MainForm, name)

    End Function

    ''' <summary>
    ''' Choose the stand-in's port and connect.
    ''' </summary>
    Public Sub Connect()

        ' Choosing COM7 by text works only because comboPort lists it, as
        ' PortList_ListsTheModemPort checks.
        GetMember(Of ComboBox)("comboPort").SelectedItem = Modem.PortName
        GetMember(Of RadioButton)("radioConnectOpen").PerformClick()

    End Sub

    Public Function LogLines() As String()

        Return File.ReadAllLines(LogPath)

    End Function

    Public Sub Dispose() Implements IDisposable.Dispose

        ' Timers stop first, so none acts on forms being closed. Then the form and modem end, and
        ' the old current directory is restored before Folder is deleted.
        StopAll()
        If Not MainForm.IsDisposed Then
            MainForm.Close()
        End If
        If (Modem IsNot Nothing) Then
            Modem.Dispose()
        End If
        Environment.CurrentDirectory = _oldFolder
        Directory.Delete(Folder, True)
        ' File.Delete does nothing for a missing file, so sessions that wrote no settings or log
        ' still clean up.
        File.Delete(SettingsPath)
        File.Delete(LogPath)
        If Directory.Exists(DataFolder) Then
            Directory.Delete(DataFolder, True)
        End If

    End Sub

    Private Shared Function findRepository() As String

        ' Walks up from the test binaries' folder, one parent at a time, until stubs/modem.py is
        ' found.
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(folder, "stubs", "modem.py"))
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Return folder

    End Function

End Class
End Namespace

Option Strict On
Option Explicit On

Namespace DialPad
''' <summary>
''' About box: the program's name, version and edition.
''' </summary>
Public Class FormDlgAbout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The name and edition labels hold fixed text. The version label reads the running assembly's
    ''' version once, when the dialog is built.
    ''' </summary>
    Private labelName As System.Windows.Forms.Label
    Private labelVersion As System.Windows.Forms.Label
    Private labelEdition As System.Windows.Forms.Label
    ''' <summary>
    ''' This one button is both AcceptButton and CancelButton, so Enter and Esc each close the
    ''' dialog with OK.
    ''' </summary>
    Private buttonOK As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    ' -------------------------------------------------------------------------
    Private Sub InitializeComponent()

        Me.labelName = New System.Windows.Forms.Label
        Me.labelVersion = New System.Windows.Forms.Label
        Me.labelEdition = New System.Windows.Forms.Label
        Me.buttonOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labelName
        '
        Me.labelName.Location = New System.Drawing.Point(15, 15)
        Me.labelName.Name = "labelName"
        Me.labelName.Size = New System.Drawing.Size(250, 20)
        Me.labelName.Text = "Dial Pad"
        '
        'labelVersion
        '
        Me.labelVersion.Location = New System.Drawing.Point(15, 40)
        Me.labelVersion.Name = "labelVersion"
        Me.labelVersion.Size = New System.Drawing.Size(250, 20)
        Me.labelVersion.Text = "Version " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        '
        'labelEdition
        '
        Me.labelEdition.Location = New System.Drawing.Point(15, 65)
        Me.labelEdition.Name = "labelEdition"
        Me.labelEdition.Size = New System.Drawing.Size(250, 20)
        Me.labelEdition.Text = AppEdition.LightEdition
        '
        'buttonOK
        '
        Me.buttonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.buttonOK.Location = New System.Drawing.Point(175, 95)
        Me.buttonOK.Name = "buttonOK"
        Me.buttonOK.Size = New System.Drawing.Size(90, 25)
        Me.buttonOK.TabIndex = 0
        Me.buttonOK.Text = "OK"
        '
        'FormDlgAbout
        '
        Me.AcceptButton = Me.buttonOK
        Me.CancelButton = Me.buttonOK
        Me.ClientSize = New System.Drawing.Size(280, 135)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.labelName, Me.labelVersion, Me.labelEdition, Me.buttonOK})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormDlgAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About Dial Pad"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace

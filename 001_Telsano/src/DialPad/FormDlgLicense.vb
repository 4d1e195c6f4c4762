Option Strict On
Option Explicit On

Namespace DialPad
''' <summary>
''' Licence dialog. Register gives Yes with the right key, Later gives No, Exit and the close box
''' give Cancel.
''' </summary>
Public Class FormDlgLicense
    Inherits System.Windows.Forms.Form

    Private labelMessage As System.Windows.Forms.Label
    Private textLicenseKey As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Only Register is WithEvents. Later and Exit close the dialog through their DialogResult
    ''' values alone, but Register must check the key before it closes anything.
    ''' </summary>
    Private WithEvents buttonRegister As System.Windows.Forms.Button
    Private buttonLater As System.Windows.Forms.Button
    Private buttonExit As System.Windows.Forms.Button
    ''' <summary>
    ''' The key this copy is registered with.
    ''' </summary>
    Private _licenseKey As String

    ''' <summary>
    ''' licenseKey is the one text that Register accepts. It is stored after InitializeComponent and
    ''' read only when Register is clicked.
    ''' </summary>
    Public Sub New(ByVal licenseKey As String)
        MyBase.New()

        InitializeComponent()
        _licenseKey = licenseKey

    End Sub

    ' -------------------------------------------------------------------------
    Private Sub buttonRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonRegister.Click

        ' The whole box text must match exactly, with case and spaces counting. Leading or
        ' trailing blanks make it fail.
        If (textLicenseKey.Text = _licenseKey) Then
            ' Setting DialogResult on a modal form closes it, so ShowDialog returns Yes. With a
            ' wrong key nothing is set and the form stays shown.
            Me.DialogResult = System.Windows.Forms.DialogResult.Yes
            Exit Sub
        End If
        ' The dialog stays open for another try.
        Dim message As String = "The license key is not correct.    "
        MessageBox.Show(message, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ' -------------------------------------------------------------------------
    Private Sub InitializeComponent()

        Me.labelMessage = New System.Windows.Forms.Label
        Me.textLicenseKey = New System.Windows.Forms.TextBox
        Me.buttonRegister = New System.Windows.Forms.Button
        Me.buttonLater = New System.Windows.Forms.Button
        Me.buttonExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labelMessage
        '
        Me.labelMessage.Location = New System.Drawing.Point(15, 15)
        Me.labelMessage.Name = "labelMessage"
        Me.labelMessage.Size = New System.Drawing.Size(300, 20)
        Me.labelMessage.Text = "Please enter your license key."
        '
        'textLicenseKey
        '
        Me.textLicenseKey.Location = New System.Drawing.Point(15, 40)
        Me.textLicenseKey.Name = "textLicenseKey"
        Me.textLicenseKey.Size = New System.Drawing.Size(300, 19)
        Me.textLicenseKey.TabIndex = 0
        '
        'buttonRegister
        '
        Me.buttonRegister.Location = New System.Drawing.Point(15, 75)
        Me.buttonRegister.Name = "buttonRegister"
        Me.buttonRegister.Size = New System.Drawing.Size(90, 25)
        Me.buttonRegister.TabIndex = 1
        Me.buttonRegister.Text = "Register"
        '
        'buttonLater
        '
        Me.buttonLater.DialogResult = System.Windows.Forms.DialogResult.No
        Me.buttonLater.Location = New System.Drawing.Point(120, 75)
        Me.buttonLater.Name = "buttonLater"
        Me.buttonLater.Size = New System.Drawing.Size(90, 25)
        Me.buttonLater.TabIndex = 2
        Me.buttonLater.Text = "Later"
        '
        'buttonExit
        '
        Me.buttonExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonExit.Location = New System.Drawing.Point(225, 75)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(90, 25)
        Me.buttonExit.TabIndex = 3
        Me.buttonExit.Text = "Exit"
        '
        'FormDlgLicense
        '
        Me.AcceptButton = Me.buttonRegister
        Me.CancelButton = Me.buttonExit
        Me.ClientSize = New System.Drawing.Size(330, 115)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.labelMessage, Me.textLicenseKey, Me.buttonRegister, Me.buttonLater, Me.buttonExit})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormDlgLicense"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "License"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace

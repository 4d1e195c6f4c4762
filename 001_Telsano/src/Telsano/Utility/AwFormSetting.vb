Option Strict On
Option Explicit On

Imports Telsano.Setting

Namespace Telsano.Utility
    ''' <summary>
    ''' Keeps a form's place in the main settings file, in the section named after the form.
    ''' </summary>
    Public Class AwFormSetting

        ' -------------------------------------------------------------------------
        Public Sub SaveLocation(ByVal form As Form)

            Dim ini As New AwIni()
            ini.WriteValue(form.Name, "Left", form.Left.ToString())
            ini.WriteValue(form.Name, "Top", form.Top.ToString())

        End Sub
        ' -------------------------------------------------------------------------
        ''' <summary>
        ''' With nothing stored, the form stays where it is.
        ''' </summary>
        Public Sub RestoreLocation(ByVal form As Form)

            Dim ini As New AwIni()
            Dim left As Integer
            Dim top As Integer
            If Integer.TryParse(ini.GetValue(form.Name, "Left", ""), left) AndAlso Integer.TryParse(ini.GetValue(form.Name, "Top", ""), top) Then
                ' Manual, so that the start position does not centre the form again after Load.
                form.StartPosition = FormStartPosition.Manual
                form.Location = New Point(left, top)
            End If

        End Sub

    End Class
End Namespace

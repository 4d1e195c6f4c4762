Option Strict On
Option Explicit On

Imports System.Collections
Imports System.IO
Imports System.Text

Namespace Telsano.Setting
    ''' <summary>
    ''' INI settings file: "[Section]" lines, each followed by its "key=value" lines.
    ''' </summary>
    Public Class AwIni

        Private _path As String

        ''' <summary>
        ''' Works on the program's main settings file, beside the exe and named after it.
        ''' </summary>
        Public Sub New()
            Me.New(Path.ChangeExtension(Application.ExecutablePath, ".ini"))
        End Sub

        Public Sub New(ByVal path As String)
            _path = path
        End Sub

        ' -------------------------------------------------------------------------
        ''' <summary>
        ''' Returns defaultValue when the file, the section or the key is missing.
        ''' </summary>
        Public Function GetValue(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String

            Dim lines As ArrayList = readLines()
            Dim keyIndex As Integer = findKey(lines, findSection(lines, section), key)
            If (keyIndex < 0) Then
                Return defaultValue
            End If
            Dim line As String = CStr(lines(keyIndex))
            Return line.Substring(line.IndexOf("="c) + 1)

        End Function
        ' -------------------------------------------------------------------------
        ''' <summary>
        ''' Replaces the key's line, or adds the key to its section, or adds the section. Every
        ''' other line stays as it was.
        ''' </summary>
        Public Sub WriteValue(ByVal section As String, ByVal key As String, ByVal value As String)

            Dim lines As ArrayList = readLines()
            Dim sectionIndex As Integer = findSection(lines, section)
            Dim keyIndex As Integer = findKey(lines, sectionIndex, key)
            If (0 <= keyIndex) Then
                lines(keyIndex) = key + "=" + value
            ElseIf (0 <= sectionIndex) Then
                ' The key goes after the section's last non-blank line.
                Dim lastIndex As Integer = sectionIndex
                Dim loop1 As Integer = sectionIndex + 1
                While (loop1 < lines.Count) AndAlso Not isSection(CStr(lines(loop1)))
                    If (CStr(lines(loop1)).Trim().Length <> 0) Then
                        lastIndex = loop1
                    End If
                    loop1 += 1
                End While
                lines.Insert(lastIndex + 1, key + "=" + value)
            Else
                lines.Add("[" + section + "]")
                lines.Add(key + "=" + value)
            End If
            File.WriteAllLines(_path, CType(lines.ToArray(GetType(String)), String()), Encoding.Default)

        End Sub

        ' -------------------------------------------------------------------------
        Private Function readLines() As ArrayList

            If (File.Exists(_path) = False) Then
                Return New ArrayList()
            End If
            Return New ArrayList(File.ReadAllLines(_path, Encoding.Default))

        End Function
        ' -------------------------------------------------------------------------
        Private Function isSection(ByVal line As String) As Boolean

            Return line.Trim().StartsWith("[")

        End Function
        ' -------------------------------------------------------------------------
        ''' <summary>
        ''' Returns the index of the section's header line, or -1.
        ''' </summary>
        Private Function findSection(ByVal lines As ArrayList, ByVal section As String) As Integer

            Dim loop1 As Integer
            For loop1 = 0 To lines.Count - 1
                If (String.Compare(CStr(lines(loop1)).Trim(), "[" + section + "]", True) = 0) Then
                    Return loop1
                End If
            Next
            Return -1

        End Function
        ' -------------------------------------------------------------------------
        ''' <summary>
        ''' Returns the index of the key's line in the section starting at sectionIndex, or -1.
        ''' </summary>
        Private Function findKey(ByVal lines As ArrayList, ByVal sectionIndex As Integer, ByVal key As String) As Integer

            If (sectionIndex < 0) Then
                Return -1
            End If
            Dim loop1 As Integer = sectionIndex + 1
            While (loop1 < lines.Count) AndAlso Not isSection(CStr(lines(loop1)))
                Dim line As String = CStr(lines(loop1))
                Dim equalIndex As Integer = line.IndexOf("="c)
                If (0 <= equalIndex) AndAlso (String.Compare(line.Substring(0, equalIndex).Trim(), key, True) = 0) Then
                    Return loop1
                End If
                loop1 += 1
            End While
            Return -1

        End Function

    End Class
End Namespace

Imports System.IO

''' <summary>
''' Settings in a private-profile (.ini) file, the notification popup and the message box that
''' Form1 uses.
''' </summary>
Module Module1
    Private Function IsNamed(line As String, name As String) As Boolean
        Return String.Equals(line.Trim(), name, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Returns the line of the key in the first section of that name, or -1. sectionEnd is the line
    ''' after the section's last non-empty line, or -1 when the section is missing.
    ''' </summary>
    Private Function FindKey(lines As IList(Of String), section As String, key As String, ByRef sectionEnd As Integer) As Integer
        sectionEnd = -1
        Dim inSection = False
        For i = 0 To lines.Count - 1
            Dim t = lines(i).Trim()
            If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                If inSection Then Exit For
                inSection = IsNamed(t.Substring(1, t.Length - 2), section)
                If inSection Then sectionEnd = i + 1
            ElseIf inSection AndAlso t.Contains("=") AndAlso IsNamed(t.Remove(t.IndexOf("=")), key) Then
                Return i
            ElseIf inSection AndAlso t <> "" Then
                sectionEnd = i + 1
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Returns the key's value in its section, spaces around it trimmed, or "" when the file, the
    ''' section or the key is missing.
    ''' </summary>
    Public Function ReadINI(section As String, key As String, iniPath As String) As String
        If Not File.Exists(iniPath) Then Return ""
        Dim lines = File.ReadAllLines(iniPath), sectionEnd As Integer
        Dim i = FindKey(lines, section, key, sectionEnd)
        Return If(i < 0, "", lines(i).Substring(lines(i).IndexOf("=") + 1).Trim())
    End Function

    ''' <summary>
    ''' Sets the key in its section, adding the key, and the section, when missing. Every other line
    ''' stays as it was.
    ''' </summary>
    Public Sub WriteINI(section As String, key As String, value As String, iniPath As String)
        Dim lines As New List(Of String)
        If File.Exists(iniPath) Then lines.AddRange(File.ReadAllLines(iniPath))
        Dim sectionEnd As Integer, i = FindKey(lines, section, key, sectionEnd)
        If i >= 0 Then
            lines(i) = key & "=" & value
        Else
            If sectionEnd < 0 Then
                lines.Add("[" & section & "]")
                sectionEnd = lines.Count
            End If
            lines.Insert(sectionEnd, key & "=" & value)
        End If
        File.WriteAllLines(iniPath, lines)
    End Sub

    Public Sub ShowNotif(message As String, type As FrmAlert.AlertType)
        Dim alert As New FrmAlert
        alert.ShowAlert(message, type)
    End Sub

    Public Function MsgBoxShow(text As String, title As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
        Return MessageBox.Show(text, title, buttons, icon)
    End Function
End Module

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
    ''' Returns the key's value in its section, spaces around it trimmed, or "" when the file, the
    ''' section or the key is missing.
    ''' </summary>
    Public Function ReadINI(section As String, key As String, iniPath As String) As String
        If Not File.Exists(iniPath) Then Return ""
        Dim inSection = False
        For Each line In File.ReadAllLines(iniPath)
            Dim t = line.Trim()
            If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                inSection = IsNamed(t.Substring(1, t.Length - 2), section)
            ElseIf inSection AndAlso t.Contains("=") AndAlso IsNamed(t.Remove(t.IndexOf("=")), key) Then
                Return t.Substring(t.IndexOf("=") + 1).Trim()
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Sets the key in its section, adding the key, and the section, when missing. Every other line
    ''' stays as it was.
    ''' </summary>
    Public Sub WriteINI(section As String, key As String, value As String, iniPath As String)
        Dim lines As New List(Of String)
        If File.Exists(iniPath) Then lines.AddRange(File.ReadAllLines(iniPath))
        Dim start = -1, insertAt = lines.Count
        For i = 0 To lines.Count - 1
            Dim t = lines(i).Trim()
            If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                If start >= 0 Then Exit For
                If IsNamed(t.Substring(1, t.Length - 2), section) Then start = i
            ElseIf start >= 0 AndAlso t.Contains("=") AndAlso IsNamed(t.Remove(t.IndexOf("=")), key) Then
                lines(i) = key & "=" & value
                File.WriteAllLines(iniPath, lines)
                Exit Sub
            End If
            If start >= 0 AndAlso t <> "" Then insertAt = i + 1
        Next
        If start < 0 Then
            lines.Add("[" & section & "]")
            insertAt = lines.Count
        End If
        lines.Insert(insertAt, key & "=" & value)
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

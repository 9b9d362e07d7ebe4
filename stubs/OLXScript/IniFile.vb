' Stand-in for OLXScript's INI file component (IniFile / IniFileClass), which is not to be had here.
' GetValue and SetValue read and write one key of one section of the file at FilePath, keeping the
' other lines; section and key names match in any letter case and values are trimmed, as the
' Windows profile functions do. Reading a file that does not exist fails.
Imports System.IO

Public Class IniFileClass
    Public Property FilePath As String

    Public Function GetValue(ByVal section As String, ByVal key As String) As String
        Dim lines = File.ReadAllLines(FilePath)
        Dim i = FindKey(lines, section, key)
        If i < 0 Then Return ""
        Return lines(i).Substring(lines(i).IndexOf("="c) + 1).Trim()
    End Function

    Public Sub SetValue(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As New List(Of String)
        If File.Exists(FilePath) Then lines.AddRange(File.ReadAllLines(FilePath))
        Dim i = FindKey(lines, section, key)
        If i >= 0 Then
            lines(i) = key & "=" & value
        Else
            Dim start = FindSection(lines, section)
            If start < 0 Then
                lines.Add("[" & section & "]")
                lines.Add(key & "=" & value)
            Else
                ' After the section's last key, before the blank lines or comments that close it.
                Dim last = start
                For j = start + 1 To lines.Count - 1
                    If IsSection(lines(j)) Then Exit For
                    If lines(j).Contains("=") AndAlso Not lines(j).TrimStart().StartsWith(";") Then last = j
                Next
                lines.Insert(last + 1, key & "=" & value)
            End If
        End If
        File.WriteAllLines(FilePath, lines)
    End Sub

    Private Shared Function IsSection(ByVal line As String) As Boolean
        Return line.Trim().StartsWith("[")
    End Function

    Private Shared Function FindSection(ByVal lines As IList(Of String), ByVal section As String) As Integer
        For i = 0 To lines.Count - 1
            If IsSection(lines(i)) AndAlso String.Equals(lines(i).Trim().TrimStart("["c).TrimEnd("]"c).Trim(), section, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Private Shared Function FindKey(ByVal lines As IList(Of String), ByVal section As String, ByVal key As String) As Integer
        Dim start = FindSection(lines, section)
        If start < 0 Then Return -1
        For i = start + 1 To lines.Count - 1
            If IsSection(lines(i)) Then Exit For
            Dim eq = lines(i).IndexOf("="c)
            If eq > 0 AndAlso String.Equals(lines(i).Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function
End Class

Public Class IniFile
    Inherits IniFileClass
End Class

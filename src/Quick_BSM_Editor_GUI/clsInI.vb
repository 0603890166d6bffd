Imports System.IO

Namespace Quick_BSM_Editor_GUI
''' <summary>
''' clsInI holds only the nested IniReader, which callers reach as clsInI.IniReader or through an
''' Imports of clsInI.
''' </summary>
Public Class clsInI

    ''' <summary>
    ''' Reads and writes a plain INI file: "[section]" lines, then "key=value" lines. Section and key
    ''' names match without regard to case. A missing file, section or key reads as "".
    ''' </summary>
    Public Class IniReader

        Private ReadOnly _path As String
        ''' <summary>
        ''' The lock is Shared, so every IniReader in the process, whatever its path, runs its
        ''' whole-file reads and rewrites one at a time.
        ''' </summary>
        Private Shared ReadOnly _lock As New Object

        Public Sub New(ByVal path As String)
            _path = path
        End Sub

        Public Function ReadString(ByVal section As String, ByVal key As String) As String
            SyncLock _lock
                Dim lines As List(Of String) = ReadLines()
                Dim index As Integer = FindKey(lines, section, key)
                If index < 0 Then Return ""
                ' The value is all text after the first "=", trimmed, so "key = a=b" reads as
                ' "a=b".
                Return lines(index).Substring(lines(index).IndexOf("="c) + 1).Trim()
            End SyncLock
        End Function

        Public Function ReadBoolean(ByVal section As String, ByVal key As String) As Boolean
            Dim value As Boolean
            ' TryParse takes "True" or "False" in any case, which Write(Boolean) produces;
            ' anything else, including "", reads as False.
            Return Boolean.TryParse(ReadString(section, key), value) AndAlso value
        End Function

        Public Function ReadInteger(ByVal section As String, ByVal key As String) As Integer
            Dim value As Integer
            ' A failed parse leaves value at 0, so "" or "abc" reads as 0.
            Integer.TryParse(ReadString(section, key), value)
            Return value
        End Function

        Public Function Write(ByVal section As String, ByVal key As String, ByVal value As Boolean) As Boolean
            Return Write(section, key, value.ToString())
        End Function

        ''' <summary>Sets the key in its section, adding either where missing; True when written.</summary>
        Public Function Write(ByVal section As String, ByVal key As String, ByVal value As String) As Boolean
            SyncLock _lock
                Try
                    Dim lines As List(Of String) = ReadLines()
                    Dim index As Integer = FindKey(lines, section, key)
                    If index >= 0 Then
                        ' The whole line is replaced, so the key takes the caller's spelling and
                        ' any spacing around "=" is lost.
                        lines(index) = key & "=" & value
                    Else
                        Dim header As Integer = lines.FindIndex(Function(l) IsSection(l, section))
                        If header < 0 Then
                            ' A missing section is added at the end of the file, with the key
                            ' under it.
                            lines.Add("[" & section & "]")
                            lines.Add(key & "=" & value)
                        Else
                            Dim after As Integer = header + 1
                            ' This walks to the next line starting with "[" or to the end of the
                            ' file. For example, with "[A]", "x=1", "[B]" and section A, after
                            ' stops at 2, so the key goes before "[B]".
                            While after < lines.Count AndAlso Not lines(after).TrimStart().StartsWith("[")
                                after += 1
                            End While
                            lines.Insert(after, key & "=" & value)
                        End If
                    End If
                    ' The whole file is rewritten on every call.
                    File.WriteAllLines(_path, lines)
                    Return True
                Catch ex As IOException
                    Return False
                Catch ex As UnauthorizedAccessException
                    Return False
                End Try
            End SyncLock
        End Function

        Private Function ReadLines() As List(Of String)
            ' A missing file gives an empty list, so the first Write creates it.
            If Not File.Exists(_path) Then Return New List(Of String)
            Return New List(Of String)(File.ReadAllLines(_path))
        End Function

        Private Shared Function IsSection(ByVal line As String, ByVal section As String) As Boolean
            ' The line is trimmed, but the name inside the brackets is not, so "[ A ]" does not
            ' match section "A".
            Return String.Equals(line.Trim(), "[" & section & "]", StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>The line index of the key within its section, or -1.</summary>
        Private Shared Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String) As Integer
            Dim inSection As Boolean = False
            For i As Integer = 0 To lines.Count - 1
                Dim line As String = lines(i).Trim()
                ' Any line starting with "[" ends the current section. Keys before the first
                ' header never match.
                If line.StartsWith("[") Then
                    inSection = IsSection(line, section)
                ElseIf inSection AndAlso line.Contains("=") AndAlso String.Equals(line.Substring(0, line.IndexOf("="c)).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    Return i
                End If
            Next
            Return -1
        End Function
    End Class
End Class
End Namespace

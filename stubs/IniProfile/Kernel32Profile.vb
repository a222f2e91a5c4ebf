' Stand-in for the Windows profile (INI file) functions of kernel32, which do not exist under
' Mono. The files stay plain INI text; sections and keys are found without regard to case, and a
' missing key gives the default. The buffer arguments are ByRef so that the callers' lines stay
' as they were written for the Windows functions.
Public Module Kernel32Profile

    Private ReadOnly FileLock As New Object
    Private ReadOnly FileEncoding As Text.Encoding = Text.Encoding.GetEncoding(28591)

    ' Reads the file as a list of lines; a missing file is an empty list.
    Private Function ReadLines(ByVal lpFileName As String) As List(Of String)
        If Not IO.File.Exists(lpFileName) Then Return New List(Of String)
        Return New List(Of String)(IO.File.ReadAllLines(lpFileName, FileEncoding))
    End Function

    ' Returns the index of the section header line, or -1.
    Private Function FindSection(ByVal Lines As List(Of String), ByVal Section As String) As Integer
        For i As Integer = 0 To Lines.Count - 1
            Dim t As String = Lines(i).Trim()
            If t.StartsWith("[") AndAlso t.EndsWith("]") AndAlso String.Equals(t.Substring(1, t.Length - 2).Trim(), Section, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ' Returns the index of the line after the last line of the section that starts at Header.
    Private Function SectionEnd(ByVal Lines As List(Of String), ByVal Header As Integer) As Integer
        Dim i As Integer = Header + 1
        While i < Lines.Count AndAlso Not Lines(i).TrimStart().StartsWith("[")
            i += 1
        End While
        Return i
    End Function

    ' Returns the index of the key's line in the section, or -1.
    Private Function FindKey(ByVal Lines As List(Of String), ByVal Header As Integer, ByVal Key As String) As Integer
        For i As Integer = Header + 1 To SectionEnd(Lines, Header) - 1
            Dim p As Integer = Lines(i).IndexOf("="c)
            If p > 0 AndAlso String.Equals(Lines(i).Substring(0, p).Trim(), Key, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ' Copies Text into the caller's buffer as the Windows function does: at most nSize - 1
    ' characters, and returns how many were copied.
    Private Function CopyOut(ByVal Text As String, ByRef Buffer As String, ByVal nSize As Integer) As Integer
        If Text.Length > nSize - 1 Then Text = Text.Substring(0, Math.Max(nSize - 1, 0))
        Buffer = Text & New String(Chr(0), Math.Max(nSize - Text.Length, 0))
        Return Text.Length
    End Function

    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim Value As String = lpDefault
        SyncLock FileLock
            Dim Lines As List(Of String) = ReadLines(lpFileName)
            Dim Header As Integer = FindSection(Lines, lpApplicationName)
            If Header >= 0 Then
                Dim k As Integer = FindKey(Lines, Header, lpKeyName)
                If k >= 0 Then Value = Lines(k).Substring(Lines(k).IndexOf("="c) + 1).Trim()
                ' As in Windows, one pair of enclosing quotation marks is dropped from a read value.
                If k >= 0 AndAlso Value.Length > 1 AndAlso (Value(0) = """"c OrElse Value(0) = "'"c) AndAlso Value(Value.Length - 1) = Value(0) Then Value = Value.Substring(1, Value.Length - 2)
            End If
        End SyncLock
        Return CopyOut(Value, lpReturnedString, nSize)
    End Function

    ' Writes the key, adding the section and the file when they are missing.
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        SyncLock FileLock
            Dim Lines As List(Of String) = ReadLines(lpFileName)
            Dim Header As Integer = FindSection(Lines, lpApplicationName)
            If Header < 0 Then
                Lines.Add("[" & lpApplicationName & "]")
                Header = Lines.Count - 1
            End If
            Dim k As Integer = FindKey(Lines, Header, lpKeyName)
            If k >= 0 Then
                Lines(k) = lpKeyName & "=" & lpString
            Else
                ' After the last key line, so that blank lines before the next section stay there.
                Dim i As Integer = SectionEnd(Lines, Header)
                While i > Header + 1 AndAlso Lines(i - 1).Trim() = ""
                    i -= 1
                End While
                Lines.Insert(i, lpKeyName & "=" & lpString)
            End If
            IO.File.WriteAllLines(lpFileName, Lines, FileEncoding)
        End SyncLock
        Return 1
    End Function

    ' A null value (0) removes the key.
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As Integer, ByVal lpFileName As String) As Integer
        SyncLock FileLock
            Dim Lines As List(Of String) = ReadLines(lpFileName)
            Dim Header As Integer = FindSection(Lines, lpApplicationName)
            If Header < 0 Then Return 1
            Dim k As Integer = FindKey(Lines, Header, lpKeyName)
            If k >= 0 Then
                Lines.RemoveAt(k)
                IO.File.WriteAllLines(lpFileName, Lines, FileEncoding)
            End If
        End SyncLock
        Return 1
    End Function

    ' A null key and value (0, 0) removes the whole section.
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As Integer, ByVal lpString As Integer, ByVal lpFileName As String) As Integer
        SyncLock FileLock
            Dim Lines As List(Of String) = ReadLines(lpFileName)
            Dim Header As Integer = FindSection(Lines, lpApplicationName)
            If Header < 0 Then Return 1
            Lines.RemoveRange(Header, SectionEnd(Lines, Header) - Header)
            IO.File.WriteAllLines(lpFileName, Lines, FileEncoding)
        End SyncLock
        Return 1
    End Function

    ' The section's "key=value" lines, each ended by a null, and a final null.
    Public Function GetPrivateProfileSection(ByVal lpAppName As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim Text As New Text.StringBuilder
        SyncLock FileLock
            Dim Lines As List(Of String) = ReadLines(lpFileName)
            Dim Header As Integer = FindSection(Lines, lpAppName)
            If Header >= 0 Then
                For i As Integer = Header + 1 To SectionEnd(Lines, Header) - 1
                    If Lines(i).Trim() <> "" AndAlso Not Lines(i).TrimStart().StartsWith(";") Then Text.Append(Lines(i).Trim()).Append(Chr(0))
                Next
            End If
        End SyncLock
        Return CopyOut(Text.ToString(), lpReturnedString, nSize)
    End Function

    ' The section names, each ended by a null, and a final null.
    Public Function GetPrivateProfileSectionNames(ByRef lpszReturnBuffer As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim Text As New Text.StringBuilder
        SyncLock FileLock
            For Each Line As String In ReadLines(lpFileName)
                Dim t As String = Line.Trim()
                If t.StartsWith("[") AndAlso t.EndsWith("]") Then Text.Append(t.Substring(1, t.Length - 2).Trim()).Append(Chr(0))
            Next
        End SyncLock
        Return CopyOut(Text.ToString(), lpszReturnBuffer, nSize)
    End Function

End Module

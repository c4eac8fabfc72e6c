''' <summary>
''' Reads and writes single values in INI-style text files by loading every line, finding the
''' section header, then finding the key line inside it, with names compared without case. INIRead
''' and INIWrite share the same path: INILines, then FindSection, then FindKey. FindKey also reports
''' the section's last non-blank line, which INIWrite uses to place a new key. Each write rewrites
''' the whole file. A failed read returns the default, and a failed write is logged, not thrown.
''' fixs and fixb turn the strings that are read into numbers and booleans.
''' </summary>
Module modINIRead
    ' INI files as plain text: [Section], Key=Value, ; comments, names compared without case.

    Private Function INILines(ByVal File As String) As List(Of String)
        ' Backslashes become the platform separator, so paths written Windows-style also work
        ' elsewhere. A missing file gives an empty list, which then reads as having no section.
        File = File.Replace("\"c, IO.Path.DirectorySeparatorChar)
        If IO.File.Exists(File) Then Return New List(Of String)(IO.File.ReadAllLines(File))
        Return New List(Of String)
    End Function

    ' Index of the section header, or -1.
    Private Function FindSection(ByVal lines As List(Of String), ByVal Section As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            Dim s As String = lines(i).Trim()
            ' A header such as "[ Main ]" matches "main" because the brackets are stripped and
            ' both sides trimmed. The first match wins, so any later duplicate section is never
            ' read or written.
            If s.StartsWith("[") AndAlso s.EndsWith("]") AndAlso String.Equals(s.Substring(1, s.Length - 2).Trim(), Section.Trim(), StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ' Index of the key's line inside the section starting at index sec, or -1; last is the section's last line.
    Private Function FindKey(ByVal lines As List(Of String), ByVal sec As Integer, ByVal Key As String, ByRef last As Integer) As Integer
        last = sec
        For i As Integer = sec + 1 To lines.Count - 1
            Dim s As String = lines(i).Trim()
            ' Any line starting with "[" ends the section, even one that is not a complete header.
            If s.StartsWith("[") Then Exit For
            ' last tracks the last non-blank line, so blank lines between sections stay below an
            ' inserted key. For example, with the header at 3, keys at 4 and 5, a blank at 6 and
            ' the next header at 7, last is 5 and a new key goes in at 6.
            If s <> "" Then last = i
            Dim p As Integer = s.IndexOf("="c)
            ' p > 0 skips lines that start with "=", and lines starting with ";" are comments.
            ' Only the first "=" splits the line, so "a=b=c" has the key "a".
            If p > 0 AndAlso Not s.StartsWith(";") AndAlso String.Equals(s.Substring(0, p).Trim(), Key.Trim(), StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Public Function INIRead(ByVal File As String, ByVal Section As String, ByVal Key As String, Optional ByVal [Default] As String = "") As String
        Try
            Dim lines As List(Of String) = INILines(File)
            Dim sec As Integer = FindSection(lines, Section)
            If sec < 0 Then Return [Default]
            Dim last As Integer
            Dim k As Integer = FindKey(lines, sec, Key, last)
            If k < 0 Then Return [Default]
            ' The value is everything after the first "=", trimmed, so an inline ";" comment stays
            ' part of the value.
            Return lines(k).Substring(lines(k).IndexOf("="c) + 1).Trim()
        Catch
            Return [Default]
        End Try
    End Function

    Public Sub INIWrite(ByVal File As String, ByVal Section As String, ByVal Key As String, ByVal Value As String)
        Try
            Dim lines As List(Of String) = INILines(File)
            Dim sec As Integer = FindSection(lines, Section)
            If sec < 0 Then
                ' A blank line separates the new section from earlier text, unless the file is
                ' empty or already ends with a blank line.
                If lines.Count > 0 AndAlso lines(lines.Count - 1).Trim() <> "" Then lines.Add("")
                lines.Add("[" & Section & "]")
                lines.Add(Key & "=" & Value)
            Else
                Dim last As Integer
                Dim k As Integer = FindKey(lines, sec, Key, last)
                If k >= 0 Then
                    ' The key text and its spacing before "=" are kept, and only the value is
                    ' replaced.
                    lines(k) = lines(k).Substring(0, lines(k).IndexOf("="c) + 1) & Value
                Else
                    ' If the section has no non-blank lines, last equals sec, so the key goes
                    ' directly under the header.
                    lines.Insert(last + 1, Key & "=" & Value)
                End If
            End If
            IO.File.WriteAllLines(File.Replace("\"c, IO.Path.DirectorySeparatorChar), lines.ToArray())
        Catch ex As Exception
            LogWrite("Unable to write " & Key & " to " & File & ": " & ex.Message, ELogMessageType.lmtError)
        End Try
    End Sub

    ' Numbers are written with a "." decimal point in every culture, as fixs and Val read them.
    Public Sub INIWrite(ByVal File As String, ByVal Section As String, ByVal Key As String, ByVal Value As Double)
        ' With the invariant culture, 1.5 is written as "1.5" even where the local decimal mark is
        ' a comma.
        INIWrite(File, Section, Key, Value.ToString(Globalization.CultureInfo.InvariantCulture))
    End Sub

    ' The number at the start of the text ("." decimals), 0 when there is none.
    Public Function fixs(ByVal s As String) As Double
        Try
            ' Val reads only the leading number, so "12.5mm" gives 12.5 and "abc" gives 0.
            Return Val(s)
        Catch
            Return 0
        End Try
    End Function

    Public Function fixb(ByVal s As String) As Boolean
        If s Is Nothing Then Return False
        s = s.Trim()
        ' "true" and "YES" in any case are true. Otherwise, any text with a nonzero leading number
        ' is true, so "2" and "-1" are true and "No", "" and "0" are false.
        Return String.Equals(s, "True", StringComparison.OrdinalIgnoreCase) OrElse String.Equals(s, "Yes", StringComparison.OrdinalIgnoreCase) OrElse fixs(s) <> 0
    End Function

End Module
